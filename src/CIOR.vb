Imports System.IO

''' <summary>
''' Measures, draws and shows the circle chart. Drawing happens in ChtC_Paint, in a measuring pass
''' and a rendering pass chosen by whu.
''' </summary>
Public Class CIOR
    Private whu As Integer                          ' subroutine activation flag
    Private fonfam As FontFamily = FontFamily.GenericSansSerif  ' font name
    Private cfon As New Font(fonfam, 12, FontStyle.Regular, GraphicsUnit.Pixel) ' default font settings
    Private ng As Integer                           ' number of generations
    Private nn As Integer                           ' number of lines in ancestor sectors
    Private bdr As Integer                          ' border thickness
    Private gen As Integer                          ' generation counter
    Private usfosz As Single                        ' active font size (Ancestor sectors)
    Private usfohi As Single                        ' font height (Ancestor sectors)
    Private ug1foud As Integer                      ' generation 1 font size adjustment
    Private ug1txud As Integer                      ' generation 1 text raise adj
    Private ug1diamadj As Integer                   ' generation 1 steps on radius
    Private ainc1r As Integer                       ' inner-most ancestor radius
    Private tlb As Boolean                          ' top line bolding
    Private sechi As Integer                        ' ancestor sector  depth
    Private cenrad As Integer                       ' generation 1 radius
    Private usstrsz As SizeF                        ' actual measurement of example string (ancestor sectors)
    Private g1fosz As Single                        ' generation 1 base font size
    Private g1fohi As Single                        ' generation 1 activefont height
    Private onemx As Integer                        ' number of generation 1 lines
    Private ylin As Boolean                         ' yearLine
    Private hh As Integer                           ' height of window in pixels
    Private xc As Integer                           ' x coordinate of centre
    Private yc As Integer                           ' y coordinate of centre
    Private px, py As Integer                       ' height and width of picture box
    Private ix, iy As Integer                       ' width and height of image
    Private ctarg As Rectangle                      ' target rectangle for bitmaps
    Private cbm As Bitmap                           ' chart bitmap
    Private cbd(12) As Boolean                      ' pop names bold
    ''' <summary>
    ''' fsz and juice are indexed by generation 2 to 6. NUDofGen limits ng to 4 through 6, and
    ''' NUDofDLn limits nn to 1 through 4, which matches the size of wastrs.
    ''' </summary>
    Private fsz(6) As Single                        ' adjusted font size
    Private juice(6) As Single                      ' arc length/text length
    Private Const pi As Double = Math.PI
    Private wseclin(8) As String                    ' wsec print lines
    ''' <summary>
    ''' Colour rows follow the swatch rows: 0 centre, 1 lines, 2 text, 3 male, 4 female, 5
    ''' background. Each row is indexed by the column chosen in cselco.
    ''' </summary>
    Private cselco(5) As Integer                    ' sub point colour colour selected
    Private dupai As Boolean                        ' if TRUE chart is to be drawn automatically
    '
    Private Sub CIOR_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If dupai Then
            Drin()
        End If
        '
    End Sub
    '
    Private Sub ChtC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChtC.Click
        Drin()
    End Sub
    '
    Private Sub CIOR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '
        Cvyp()
        '
    End Sub
    '
    Private Sub CIOR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nsubpic, intloop As Integer
        Dim cpa As Object
        cpa = PB0
        Dim ferm As Boolean
        Me.Location = New Size(12, 5)
        '
        ' Picture window for circle
        ' 
        px = 680                                        ' set width (pixels)
        py = 680                                        ' set height (pixels)
        ChtC.Width = px
        ChtC.Height = py
        hh = ChtC.Height
        ' Centre of the 680 by 680 display box. Drin replaces these values with the bitmap centre.
        xc = ((px) \ 2) - 1                             ' centre of display
        yc = ((py) \ 2) - 1
        ' Parenting the bars to ChtC lays them over the chart.
        HScrollBar1.Parent = ChtC
        HScrollBar1.Visible = False
        VScrollBar1.Parent = ChtC
        VScrollBar1.Visible = False
        '
        ' define default font style etc
        ' 
        cfon = New Font(fonfam, 12, FontStyle.Regular, GraphicsUnit.Pixel)
        usfosz = cfon.Size
        TbActFon.Font = cfon
        TbActFon.Text = fonfam.Name
        TbFonSty.Text = cfon.Style.ToString
        TbSizPix.Text = cfon.Size.ToString
        '
        ' Set check boxes according to ftb defined
        '
        For intloop = 1 To 12
            Select Case intloop
                Case Is <= fonemx
                    ferm = True
                Case Else
                    ferm = False
            End Select
            '
            Select Case intloop
                Case 1
                    Ck01.Enabled = ferm
                Case 2
                    Ck02.Enabled = ferm
                Case 3
                    Ck03.Enabled = ferm
                Case 4
                    Ck04.Enabled = ferm
                Case 5
                    Ck05.Enabled = ferm
                Case 6
                    Ck06.Enabled = ferm
                Case 7
                    Ck07.Enabled = ferm
                Case 8
                    Ck08.Enabled = ferm
                Case 9
                    Ck09.Enabled = ferm
                Case 10
                    Ck10.Enabled = ferm
                Case 11
                    Ck11.Enabled = ferm
                Case 12
                    Ck12.Enabled = ferm
            End Select
        Next intloop
        '
        ' assign colours to buttons
        '
        For nsubpic = 0 To 5
            Select Case nsubpic
                Case 0
                    cpa = PB0
                Case 1
                    cpa = PB1
                Case 2
                    cpa = PB2
                Case 3
                    cpa = PB3
                Case 4
                    cpa = PB4
                Case 5
                    cpa = PB5
            End Select
            '
            cpa.Image = cobm(nsubpic)
        Next nsubpic
        WholeChartToolStripMenuItem.Enabled = True
        ActualSizeChartToolStripMenuItem.Enabled = False
        ChartDimensionsToolStripMenuItem.Enabled = True
        ' dupai makes the next activation draw the chart once. Drin clears it, so later
        ' activations do not redraw.
        dupai = True
    End Sub
    '
    Private Sub DisplayScrollBars()
        '
        whu = 0
        ' display horizontal scroll
        If ChtC.Width >= ChtC.Image.Width Then
            HScrollBar1.Visible = False
        Else
            HScrollBar1.Visible = True
        End If
        '
        ' display vertical scroll bar
        If ChtC.Height >= ChtC.Image.Height Then
            VScrollBar1.Visible = False
        Else
            VScrollBar1.Visible = True
        End If
    End Sub
    '
    Private Sub HandleScroll(ByVal sender As Object, ByVal se As ScrollEventArgs) Handles HScrollBar1.Scroll, VScrollBar1.Scroll
        Dim g As Graphics
        g = ChtC.CreateGraphics
        whu = 0
        ' Value changes only after this event, so the bar being moved takes its new value now.
        If sender Is HScrollBar1 Then HScrollBar1.Value = se.NewValue Else VScrollBar1.Value = se.NewValue
        ' Copies the part of the image at the scroll offset straight onto the box. whu is 0 while
        ' drawing and 6 afterwards; Paint has no case for 6 and resets it to 0, so a repaint here
        ' never reruns the chart drawing.
        g.DrawImage(ChtC.Image, New Rectangle(0, 0, ChtC.Right - VScrollBar1.Width, _
            ChtC.Bottom - HScrollBar1.Height), New Rectangle(HScrollBar1.Value, _
            VScrollBar1.Value, ChtC.Right - VScrollBar1.Width, ChtC.Bottom - HScrollBar1.Height), GraphicsUnit.Pixel)
        g.Dispose()
        whu = 6
        ChtC.Update()
    End Sub
    '
    Private Sub SetScrollBarValues()
        '
        whu = 0
        ' Set Minimum values for Scrollbars
        VScrollBar1.Minimum = 0
        HScrollBar1.Minimum = 0
        ' Set Maximum values for Scrollbars relative to client window(the Picturbox).
        If ChtC.Image.Size.Width - ChtC.ClientSize.Width > 0 Then
            HScrollBar1.Maximum = ChtC.Image.Size.Width - ChtC.ClientSize.Width
        End If
        '
        ' Adjust HScrollBar to compensate for the presence of
        ' the VScrollBar
        If VScrollBar1.Visible Then
            HScrollBar1.Maximum += VScrollBar1.Width
        End If
        ' Set LargeChange and SmallChange properties
        HScrollBar1.LargeChange = CInt(HScrollBar1.Maximum / 10)
        HScrollBar1.SmallChange = CInt(HScrollBar1.Maximum / 20)
        ' Adjust maximum so the scroll bar thumb does not shrink
        HScrollBar1.Maximum += HScrollBar1.LargeChange
        ' Set Maximum values for Scrollbars relative to client window(the Picturbox).
        If ChtC.Image.Size.Height - ChtC.ClientSize.Height > 0 Then
            VScrollBar1.Maximum = ChtC.Image.Size.Height - ChtC.ClientSize.Height
        End If
        '
        ' Adjust VScrollBar to compensate for the presence of
        ' the HScrollBar
        If HScrollBar1.Visible Then
            VScrollBar1.Maximum += HScrollBar1.Height
        End If
        ' Set LargeChange and SmallChange properties
        VScrollBar1.LargeChange = CInt(VScrollBar1.Maximum / 10)
        VScrollBar1.SmallChange = CInt(VScrollBar1.Maximum / 20)
        ' Adjust maximum so the scroll bar thumb does not shrink
        VScrollBar1.Maximum += VScrollBar1.LargeChange
    End Sub
    '
    Private Function Arwri(ByVal gr As Graphics) As Object
        Dim wdar, wst, warad, warads, drele As Single              ' angles
        Dim tbarc, hgt As Single
        Dim wastrs(4) As String                 ' text lines
        Dim ft As Single
        Dim ddsum As Single                     ' accumulated letter angle
        Dim kco, mco, bco As Single
        Dim hii As Single
        Dim gene, slice, topl, ln, lin As Integer
        Dim ellcn(4) As Single                  ' ellipse size
        Dim linft(4) As Single
        Dim ddele(4) As Double
        Dim ftli(4) As Integer                  ' font length
        Dim ball As Brush                       ' brush for centre circle background
        Dim bpopna As Brush                     ' brush for lines
        Dim penag1 As Pen
        Dim ustra(80) As String
        Dim wmi As Integer
        Dim wstrszf As Single
        Dim ft_rsw As Single
        Dim ftlen(80) As Single
        Dim strsz As SizeF
        Dim bckxtcrcl As Brush
        Dim ftiln, ftis As Integer
        Dim cenang, stang, hafhi As Single
        '
        ball = New SolidBrush( _
                Color.FromArgb(255, ko(0, cselco(0), 0), ko(0, cselco(0), 1), ko(0, cselco(0), 2))) ' centre circle background
        bpopna = New SolidBrush( _
                Color.FromArgb(255, ko(1, cselco(1), 0), ko(1, cselco(1), 1), ko(1, cselco(1), 2))) ' lines
        penag1 = New Pen(bpopna)
        bckxtcrcl = New SolidBrush( _
                Color.FromArgb(255, ko(2, cselco(2), 0), ko(2, cselco(2), 1), ko(2, cselco(2), 2))) ' text
        On Error GoTo err_Arwri
        '   Commence second generation to end generation if lower population (ng)
        ftiln = Convert.ToInt32(NUDartxt.Value)
        '
        For gene = 2 To ng
            drele = 360 / 2 ^ (gene - 1)
            For slice = 1 To 2 ^ (gene - 1)
                warads = (((slice - 1) / 2 ^ (gene - 1)) * 360)
                Select Case gene
                    Case 2
                        wastrs(1) = g2(slice, 1)
                        wastrs(2) = g2(slice, 2)
                        wastrs(3) = g2(slice, 3)
                        wastrs(4) = g2(slice, 4)
                    Case 3
                        wastrs(1) = g3(slice, 1)
                        wastrs(2) = g3(slice, 2)
                        wastrs(3) = g3(slice, 3)
                        wastrs(4) = g3(slice, 4)
                    Case 4
                        wastrs(1) = g4(slice, 1)
                        wastrs(2) = g4(slice, 2)
                        wastrs(3) = g4(slice, 3)
                        wastrs(4) = g4(slice, 4)
                    Case 5
                        wastrs(1) = g5(slice, 1)
                        wastrs(2) = g5(slice, 2)
                        wastrs(3) = g5(slice, 3)
                        wastrs(4) = g5(slice, 4)
                    Case 6
                        wastrs(1) = g6(slice, 1)
                        wastrs(2) = g6(slice, 2)
                        wastrs(3) = g6(slice, 3)
                        wastrs(4) = g6(slice, 4)
                End Select
                '
                '   Calculate the top line no of the the chart for the given generation starting at the nn line in the ancestor sector
                '
                For topl = nn To 1 Step -1
                    If wastrs(topl) = "" Then
                        Continue For
                    End If
                    tbarc = (nn - topl) / 2
                    Exit For
                Next topl
                '   tbarc = half the count of blank lines at the top of the ancestor sector
                '   topl = Top line in ancestor sector that contains data
                '
                '   Commence ring
                '  
                For ln = 1 To nn
                    If ln <= topl Then
                        '
                        '   final radius for a given ancestor circle line
                        '
                        warad = (((gene - 2) + ((nn + 1) - tbarc - ln) / (nn + 1)) * sechi) + cenrad
                        '
                        '   calc arc length available to display line in wastrs(ln)
                        '
                        ellcn(ln) = pi * warad * 2                     ' ellipse length of wastrs(ln)
                        ' Arc length in pixels of this sector at radius warad. drele is the
                        ' sector's angle, 360 / 2^(gene - 1), e.g. 45 degrees for gene 4.
                        ddele(ln) = ellcn(ln) * drele / 360
                        cenang = (((slice - 1 + 0.5) / 2 ^ (gene - 1)) * 360)           ' centre of sector
                        '
                        ' ascertain if the string has no characters
                        '
                        ftli(ln) = Len(Trim(wastrs(ln)))
                        If ln = 1 And tlb Then
                            Boc(True, fsz(gene))
                        Else
                            Boc(False, fsz(gene))
                        End If
                        For ftis = 1 To ftli(ln)
                            ustra(ftis) = Mid(wastrs(ln), ftis, 1)
                            strsz = gr.MeasureString(ustra(ftis), cfon)
                            If ftis = 1 Then
                                hafhi = strsz.Height / 2
                            End If
                            ' juice(gene) shrinks only the spacing given to each letter. The
                            ' glyphs keep the font size, so condensed generations set their
                            ' letters closer together.
                            ftlen(ftis) = strsz.Width * juice(gene)
                        Next ftis       ' ftis
                        '
                        '   Find Starting Angle - Calc arc length of each letter if laid out flat in wastrs(ln)
                        '   and centre the string in the arc of the sector
                        '
                        linft(ln) = 0
                        For ftis = 1 To ftli(ln)
                            linft(ln) = linft(ln) + ftlen(ftis)   ' length of string in wastrs(ln)
                        Next ftis
                        '
                        stang = (ddele(ln) - linft(ln)) / 2 / ddele(ln) * drele
                        If stang < 0 Then
                            stang = 0
                        End If
                        ddsum = 0
                        wstrszf = 0
                        '
                        '   write each letter rotated along the arc
                        '
                        For ftis = 1 To ftli(ln)
                            ' Angle taken by one letter. ddele * 2^(gene - 1) is the full
                            ' circumference, so a 10 pixel letter on a 1476 pixel circle takes
                            ' about 2.44 degrees.
                            wdar = ftlen(ftis) / (ddele(ln) * 2 ^ (gene - 1)) * 360
                            ' ddsum lags one letter behind, so each letter starts where the
                            ' letters before it ended.
                            ddsum = ddsum + wstrszf
                            wstrszf = wdar
                            ' The -180 puts angle 0 at the bottom of the circle, since the
                            ' unrotated drawing point (0, -warad) lies above the centre.
                            kco = warads + stang + ddsum - 180
                            mco = ftlen(ftis) / 2
                            bco = wdar / 2
                            gr.RotateTransform(kco)
                            ' Drawing at y = -warad - hafhi centres the glyph cell on radius
                            ' warad, with the tops of the letters facing outwards.
                            gr.DrawString(ustra(ftis), cfon, bckxtcrcl, 0, -warad - hafhi)
                            ' Undoing the rotation after each letter keeps the translation to the
                            ' centre and makes the next kco an absolute angle, not a cumulative
                            ' one.
                            gr.RotateTransform(kco * -1)
                        Next ftis
                        ' Back to regular so a bold top line does not carry into the next line.
                        Boc(False, fsz(gene))
                    End If  ' ln <= topl
                Next ln
                '
            Next slice
        Next gene
        '
        '     Position generation 1 name circle
        '
        gene = 1
        wmi = fonemx
        GraBld(wmi)
        For lin = 1 To wmi
            If g1(1, lin) = "" Then
                Continue For    ' 1-Aug-2008
            End If
            '
            '   Set font bold if required
            '
            If cbd(lin) Then
                Boc(True, g1fosz)
            Else
                Boc(False, g1fosz)
            End If
            strsz = gr.MeasureString(g1(1, lin), cfon)
            ' Half the measured width, negated below, centres the line horizontally on the chart
            ' centre.
            ft = Int(strsz.Width) \ 2
            hgt = Int(strsz.Height)
            wst = (cenrad) - (((wmi + 2) - lin) * hgt)
            ft_rsw = 0 - ft
            hii = 0 + wst - ug1txud
            gr.DrawString(g1(1, lin), cfon, bckxtcrcl, ft_rsw, hii)    ' 26.8.21
        Next lin
        '
        '   Reset the Bold setting to default
        '
        Boc(False, usfosz)
        Return True
        '
err_Arwri:
        MsgBox("C195", MsgBoxStyle.OkOnly, "Error in writing")
    End Function
    '
    Private Function DiaT(ByVal gr As Graphics) As Boolean
        Dim fssc, fsca As Single
        Dim ssou As String
        Dim xch, ych, xch2, uponte As Single
        Dim irobx1, urobx1 As Single
        Dim argent, nalby, tfpr As Brush
        Dim kofon As FontFamily
        Dim kfosz As Single
        Dim strsz As SizeF
        '
        ' brushes
        '
        argent = New SolidBrush(Color.FromArgb(255, ko(2, cselco(2), 0), _
                                ko(2, cselco(2), 1), ko(2, cselco(2), 2)))      ' text colour
        tfpr = New SolidBrush(Color.FromArgb(255, 64, 64, 64))
        nalby = New SolidBrush(Color.FromArgb(255, 0, 128, 0))
        '
        ' Font Routines
        '
        On Error GoTo err_DiaT
        ' Arwri ends by setting cfon to usfosz, so kfosz normally holds the user's size. It is
        ' restored at the end.
        kfosz = cfon.Size
        kofon = fonfam
        fssc = 0.5
        ssou = Trim(TbChtTtl.Text)
        If ssou = "" Then
            '   No title has been entered
        Else
            cfon = New Font(fonfam, kfosz, FontStyle.Bold, GraphicsUnit.Pixel)
            Boc(True, Int(cfon.Size))
            ' ensures 25% of the chart width is available to display the title 
            strsz = gr.MeasureString(ssou, cfon)
            xch = Int(strsz.Width)
            ' Titles under 5 characters are measured as if widened by 4 / Len, so "Ab" comes out
            ' at half the scale it would otherwise get. Len is at least 1 here, because an empty
            ' title takes the branch above.
            If Len(ssou) < 5 Then
                xch = xch * (4 / Len(ssou))      ' this inserted to prevent small chart titles dominating the text box
            End If
            ych = Int(strsz.Height)
            ' Scales the title to span a quarter of the chart width.
            fsca = (0.25 * ix) / xch
            Boc(True, Int(cfon.Size * fsca))
            strsz = gr.MeasureString("F", cfon)
            ych = strsz.Height
            xch2 = Int(strsz.Width / 4)
            ' Offsets of a quarter of an F width and a sixth of the text height pull the text into
            ' the border corner.
            gr.DrawString(ssou, cfon, argent, bdr - xch2, bdr - Int(ych / 6.5))  '10.7.21 Row bdr - 3 changed to  bdr - Int(ych / 6.5)
            Boc(False, kfosz)
        End If
        '   print inscription at base of chart
        '
        fonfam = FontFamily.GenericSansSerif
        cfon = New Font(fonfam, kfosz, FontStyle.Bold, GraphicsUnit.Pixel)
        ssou = "Drawn with 2^G Ancestors software"
        strsz = gr.MeasureString(ssou, cfon)
        xch = Int(strsz.Width)
        ' The inscription spans 24% of the chart width. fssc keeps this scale for the line at the
        ' bottom right.
        fsca = (0.24 * ix) / xch
        fssc = fsca
        '
        '   this statement places display  a little higher to bottom border
        '
        Boc(True, Int(cfon.Size * fsca))
        strsz = gr.MeasureString("F", cfon)
        xch2 = Int(strsz.Width / 4)
        ych = strsz.Height
        ' The 2 is drawn lower and the G higher by 10% of the letter height. Each piece advances
        ' by only a fraction of its measured width, which closes the gaps between pieces.
        uponte = ych * 0.1        ' extra measurement to accomodate the offsets of 2 and G in 2^G when printing inscription
        irobx1 = bdr - xch2
        urobx1 = iy - bdr - ych

        ssou = "Drawn with "
        gr.DrawString(ssou, cfon, tfpr, irobx1, urobx1) '10.7.21 Row irobx1 +17 changed to irobx1 
        strsz = gr.MeasureString(ssou, cfon)
        irobx1 = irobx1 + strsz.Width
        '   insert 2 lowered
        ssou = "2"
        gr.DrawString(ssou, cfon, nalby, irobx1, urobx1 + uponte)
        strsz = gr.MeasureString(ssou, cfon)
        irobx1 = irobx1 + (strsz.Width * 0.7)
        '   insert G raised
        ssou = "G"
        gr.DrawString(ssou, cfon, nalby, irobx1, urobx1 - uponte)
        strsz = gr.MeasureString(ssou, cfon)
        irobx1 = irobx1 + (strsz.Width * 0.6)
        '   insert the remaining characters
        ssou = " Ancestors"
        gr.DrawString(ssou, cfon, nalby, irobx1, urobx1)
        strsz = gr.MeasureString(ssou, cfon)
        irobx1 = irobx1 + (strsz.Width * 0.95)
        ssou = " software"
        gr.DrawString(ssou, cfon, tfpr, irobx1, urobx1)
        '
        '   print date at the top of the chart
        '
        cfon = New Font(kofon, kfosz, FontStyle.Bold, GraphicsUnit.Pixel)
        ssou = "Draw Date " & Format(Now, "yyyy.MM.dd")
        strsz = gr.MeasureString(ssou, cfon)
        xch = strsz.Width
        ' The date spans 20% of the chart width and is right-aligned inside the border.
        fsca = (0.2 * ix) / xch

        Boc(True, Int(cfon.Size * fsca))
        strsz = gr.MeasureString(ssou, cfon)
        xch = strsz.Width
        ych = strsz.Height
        gr.DrawString(ssou, cfon, tfpr, (ix - bdr) - Int(xch), bdr - Int(ych / 6.5))
        Boc(False, kfosz)
        ' Print web address at bottom right
        fonfam = FontFamily.GenericMonospace
        cfon = New Font(fonfam, kfosz, FontStyle.Bold, GraphicsUnit.Pixel)
        ssou = "www.ancestorcharts.example"
        strsz = gr.MeasureString(ssou, cfon)
        xch = strsz.Width

        Boc(True, Int(cfon.Size * fssc))
        strsz = gr.MeasureString(ssou, cfon)
        xch = strsz.Width
        ych = strsz.Height
        gr.DrawString(ssou, cfon, tfpr, ix - bdr - Int(xch), iy - bdr - Int(ych))
        Boc(False, kfosz)
        ' Boc builds every font from fonfam, so the family saved in kofon must be restored, or
        ' later text would use the monospace family.
        fonfam = kofon
        cfon = New Font(fonfam, kfosz, FontStyle.Regular, GraphicsUnit.Pixel)
        Return True
        '
err_DiaT:
        MsgBox("C491", MsgBoxStyle.OkOnly, "Error in writing details")
        '
    End Function
    '
    Private Sub ConcenNet(ByVal gr As Graphics)
        '
        ' Draw circular sector lines in spokes to inner circle
        '
        Dim ppx, ppy, ppar, ppra, ppras, ppdra As Single
        Dim ppsr, ppi, ppk As Integer
        Dim ppcrr As Rectangle
        Dim ppbr As Brush
        Dim ppbrs As Brush
        Dim pppen As Pen
        Dim argent As Brush
        Dim ch7 As Brush
        Dim foxi, foki As Integer
        Dim coi As Brush = Brushes.White  ' default initial fill colour
        '
        argent = New SolidBrush(Color.FromArgb(255, ko(3, cselco(3), 0), _
                                    ko(3, cselco(3), 1), ko(3, cselco(3), 2)))        ' male ancestors background colour
        ch7 = New SolidBrush(Color.FromArgb(255, ko(4, cselco(4), 0), _
                                    ko(4, cselco(4), 1), ko(4, cselco(4), 2)))        ' female ancestors background colour
        ppbr = New SolidBrush(Color.FromArgb(255, ko(0, cselco(0), 0), _
                                    ko(0, cselco(0), 1), ko(0, cselco(0), 2)))        ' centre circle background
        ppbrs = New SolidBrush(Color.FromArgb(255, ko(1, cselco(1), 0), _
                                    ko(1, cselco(1), 1), ko(1, cselco(1), 2)))        ' lines
        pppen = New Pen(ppbrs)                      '   for ellipse drawing

        On Error GoTo err_ConcenNet    ' 20.7.21
        '
        '   begin drawing largest radii first
        '
        For ppk = ng To 1 Step -1
            ppsr = ((ppk - 1) * sechi) + cenrad ' radius to display
            ppcrr = New Rectangle(0 - ppsr, 0 - ppsr, ppsr * 2, ppsr * 2) ' circle co-ordinates
            ' A ring has 2^(ppk - 1) sectors, e.g. 32 for the sixth generation at 11.25 degrees
            ' each.
            foki = (2 ^ (ppk - 1))      ' no.of ancestors in circle
            ppdra = 360 / foki                           ' degree extent for each arc
            '
            For ppi = 1 To foki
                If ppk = 1 Then
                    Exit For
                End If
                '
                '   for given circle radius calculate angle to inner edge and outer edge and draw circle using
                '   differentiating colours for each angle
                '
                ppra = ((ppi - 1) / foki) * 360            ' start angle
                ' FillPie measures angles clockwise from the positive x axis, so subtracting 90
                ' starts sector 1 at the top.
                ppras = ppra - 90
                '
                If ppi Mod 2 = 0 Then
                    coi = ch7               ' brush sets coi by ppi in even positions
                Else
                    coi = argent            ' brush sets coi by ppi in odd positions
                End If
                '
                '   Set up coloured circle segments for 2nd generation only
                '
                If ppk = 2 Then
                    Select Case ppi
                        Case 1
                            coi = ch7 : Exit Select
                        Case 2
                            coi = argent : Exit Select
                        Case Else
                            Exit Select
                    End Select
                End If
                '
                gr.FillPie(coi, ppcrr, ppras, ppdra)    ' argent ch7
                ppras = ppra - 90
                '
            Next ppi
            '
        Next ppk
        gr.FillEllipse(ppbr, -cenrad, -cenrad, cenrad * 2, cenrad * 2)
        '
        '   Overdraw with outline coloured circles
        '
        For ppk = 1 To ng
            ppsr = ((ppk - 1) * sechi) + cenrad ' radius to display
            ppcrr = New Rectangle(0 - ppsr, 0 - ppsr, ppsr * 2, ppsr * 2)
            gr.DrawEllipse(pppen, ppcrr)
            foxi = (2 ^ (ppk - 1))               ' no.of ancestors in circle
            For ppi = 1 To foxi
                If ppk = 1 Then
                    Exit For
                End If
                '
                '   for given circle radius calculate angle and draw the spoke between inner and outer circle
                '
                ppra = ((ppi - 1) / foxi) * 360            ' start angle
                ppar = (ppra * pi) / 180                ' angle in radians
                ppy = Math.Sin(ppar)
                ppx = Math.Cos(ppar)
                ' (sin a, -cos a) measures the angle clockwise from the top, matching the pie
                ' sectors. The spoke runs from the ring's inner radius to its outer radius.
                gr.DrawLine(pppen, ppy * ((ppk - 2) * sechi + cenrad), _
                    -(ppx * ((ppk - 2) * sechi + cenrad)), ppy * ((ppk - 1) * sechi + cenrad), _
                    -(ppx * ((ppk - 1) * sechi + cenrad)))
                '
            Next ppi
            '
        Next ppk
        Exit Sub
err_ConcenNet:
        MsgBox("C365", MsgBoxStyle.OkOnly, "Error in net construction")
        Exit Sub
    End Sub
    '
    Private Sub CmdSelFon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelFon.Click
        '
        ' Select Font routine (font change for all except Msg Box)
        '
        If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            fonfam = FontDialog1.Font.FontFamily
            '
            ' Do not allow sizes greater than 36 pt or smaller than 12 pt.
            '
            If FontDialog1.Font.Size > 36 Then
                ' The dialog's size number is reused directly as a pixel size, and its style is
                ' dropped. Sizes are held to 12 through 36. The chart changes only on the next
                ' redraw.
                cfon = New Font(fonfam, 36, FontStyle.Regular, GraphicsUnit.Pixel)
            Else
                cfon = New Font(fonfam, FontDialog1.Font.Size, FontStyle.Regular, GraphicsUnit.Pixel)
            End If
            If FontDialog1.Font.Size < 12 Then
                cfon = New Font(fonfam, 12, FontStyle.Regular, GraphicsUnit.Pixel)
            End If
            '
            TbActFon.Font = cfon
            TbActFon.Text = fonfam.Name
            TbFonSty.Text = cfon.Style.ToString
            TbSizPix.Text = cfon.Size.ToString
            usfosz = cfon.Size
        End If
        '
    End Sub
    '
    Public Function Drin() As Boolean
        '
        ' begin image render routine
        '
        On Error GoTo err_Drin    ' 128.8.21
        dupai = False
        '
        WholeChartToolStripMenuItem.Enabled = True
        ActualSizeChartToolStripMenuItem.Enabled = False
        VScrollBar1.Visible = False
        HScrollBar1.Visible = False
        ng = Convert.ToInt32(NUDofGen.Value)
        nn = Convert.ToInt32(NUDofDLn.Value)
        tlb = KbTLB.Checked
        bdr = Convert.ToInt32(NUDBdrTh.Value)
        ' whu selects what ChtC_Paint does. 7 runs only the measuring pass (DmGen1, Dm2a6), which
        ' needs a Graphics for MeasureString. Refresh paints at once, so cenrad, sechi, fsz and
        ' juice are set before the bitmap size is worked out below.
        whu = 7
        ChtC.Refresh()
        '
        ' calculate dimensions of chart and transfer to bitmap
        '
        ix = (bdr + (sechi * (ng - 1)) + cenrad) * 2
        iy = ix
        '
        '   Transfer picturebox to bitmap and display on screen
        '   Reset screen size
        '
        whu = 0
        ChtC.BackColor = Color.Black
        ChtC.SizeMode = PictureBoxSizeMode.Normal
        ' The box is enlarged to the full chart so DrawToBitmap below captures every pixel, not
        ' only the 680 by 680 display area.
        ChtC.Size = New Size(ix, iy)
        HScrollBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        VScrollBar1.Visible = False
        HScrollBar1.Visible = False
        If cbm IsNot Nothing Then ChtC.Image = Nothing : cbm.Dispose() ' the previous drawing
        cbm = New Bitmap(ix, iy)
        ChtC.Image = cbm
        xc = ix \ 2
        yc = iy \ 2
        hh = iy
        ctarg.X = 0                 '
        ctarg.Y = 0                 '
        ctarg.Width = ix            '
        ctarg.Height = iy           '
        '
        '   Paint on ChtC
        '
        whu = 2
        ChtC.DrawToBitmap(cbm, ctarg)
        whu = 0
        If ChtC.Image IsNot Nothing Then
            ChtC.Image = Nothing
        End If
        '
        '   Display on scaled screen
        '
        whu = 0
        ChtC.Size = New Size(px, py)
        ChtC.Image = cbm
        '
        '   check if whole chart displayed and setup of visible scroll bars
        '   Correct sizing has to be done once ChtC image is visible
        '
        DisplayScrollBars()
        SetScrollBarValues()
        WholeChartToolStripMenuItem.Enabled = True
        ActualSizeChartToolStripMenuItem.Enabled = False
        Return True
        '
err_Drin:
        MsgBox("C499", MsgBoxStyle.OkOnly, "Error in set up")
        '
    End Function
    '
    Private Sub ChtC_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChtC.MouseHover
        '
        Dim imesh As String
        '
        imesh = "Click on Chart Area after" & vbCrLf & _
                "Chart Settings have been" & vbCrLf & _
                "changed in order to redraw."
        TT1.SetToolTip(sender, imesh)
        '
    End Sub
    '
    Private Sub ChtC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ChtC.Paint
        '
        ' initiate drin if on picturebox
        '
        Dim g As Graphics
        Dim ba As Brush
        g = e.Graphics
        ba = New SolidBrush( _
                Color.FromArgb(255, ko(5, cselco(5), 0), ko(5, cselco(5), 1), ko(5, cselco(5), 2))) ' background colour
        '
        Select Case whu
            Case 0
                '   No activity required
            Case 2
                g.FillRectangle(ba, 0, 0, ix, iy)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
                ' Rings and arc text are drawn around the chart centre. The transform is undone
                ' before DiaT because the title and inscription are placed from the bitmap
                ' corners.
                g.TranslateTransform(xc, yc)
                ConcenNet(g)
                Arwri(g)                                    ' write text along arcs
                g.TranslateTransform(-xc, -yc)
                DiaT(g)                                     ' draw title
                Exit Select
            Case 7
                DmGen1(g)                                       ' calcs for chart sizing
                Dm2a6(g)                                        ' calcs for radial and angular sizing
                Exit Select
        End Select
        whu = 0
        ba.Dispose()
        Exit Sub
        '
    End Sub
    '
    Private Sub DmGen1(ByVal gg As Graphics)
        '
        '   calc circle radius having interrogated name print extents
        '
        Dim soma, ilinelen As Single
        Dim x1, y1, n1 As Integer
        '
        On Error GoTo err_DmGen1     ' 128.8.21

        ug1foud = Convert.ToInt32(NUDfosz1.Value)       ' font size adjustment for generation 1
        ug1txud = Convert.ToInt32(NUDtx1.Value)         ' raise text modify for generation 1
        ug1diamadj = Convert.ToInt32(NUDell1.Value)     ' diameter modification for generation 1
        usstrsz = gg.MeasureString("W", cfon)            ' measure default font size
        usfohi = usstrsz.Height                         ' default active font height (Ancestor sectors)
        ' Ring depth holds nn lines plus one spare line height. Example: nn 4 and a font height of
        ' 14.3 give Int(71.5) = 71.
        sechi = Int((nn + 1) * usfohi)               ' New sechi based on active font height
        '
        '
        soma = 0
        onemx = fonemx                                  ' maximum no of generation 1 lines
        GraBld(onemx)
        ' NUDfosz1 runs from -2 to 4, so with a 12 pixel base the centre text is 10 to 16 pixels.
        g1fosz = usfosz + ug1foud                    'generation 1 base font size (0 = base font size)
        Boc(False, g1fosz)
        Dim strsz As SizeF
        strsz = gg.MeasureString("GeHi", cfon)
        g1fohi = strsz.Height                         ' height of active font
        '
        '   find longest string
        '
        For n1 = 1 To onemx
            ' Renew test for length of text lines to be printed in the centre circle
            If g1(1, n1) = "" Then
                Continue For    ' 1-Aug-2008
            End If
            If cbd(n1) Then
                Boc(True, g1fosz)
            Else
                Boc(False, g1fosz)
            End If
            strsz = gg.MeasureString(g1(1, n1), cfon)
            ilinelen = strsz.Width
            If ilinelen > soma Then
                soma = ilinelen
            End If
        Next n1
        Boc(False, usfosz)
        ' re-inserted 10/10/2019
        x1 = Int(soma * 1.2) + ug1diamadj   ' calc inside diameter for this (various) font
        y1 = (onemx + 2) * Int(g1fohi) + ug1diamadj
        '
        If x1 > y1 Then
            cenrad = x1 \ 2
        Else
            cenrad = y1 \ 2
        End If
        '     
        If cenrad < sechi Then
            cenrad = sechi
        End If
        '
        ' Before exit Font is set at default font size
        '
        Exit Sub
err_DmGen1:
        MsgBox("C447", MsgBoxStyle.OkOnly, "Error during radius set up")
        Exit Sub
        '
    End Sub
    '
    Private Sub Dm2a6(ByVal gg As Graphics)
        '
        '       Check for line overlap (Generations 2 to ng)
        '
        Dim warad, warads, drele As Single              ' angles
        Dim tbarc, hafhi As Single
        Dim wastrs(4) As String                 ' text lines
        Dim gene, slice, topl As Integer
        Dim ellcn(4) As Single                  ' ellipse size
        Dim linft(4) As Single
        Dim ddele(4) As Double
        Dim ftli(4) As Integer                  ' font length
        Dim nt, ln, ftis As Integer
        Dim ustra(80) As String
        Dim ftiln As Integer
        Dim ustrxli(32, 4) As Single
        Dim ftlen(80) As Single
        Dim strsz As SizeF
        '
        On Error GoTo err_Dm2a6         ' 12.8.21
        '
        ftiln = Convert.ToInt32(NUDartxt.Value)
        nt = Convert.ToInt32(NUDjuis.Value)
        ' Every ancestor generation starts at the user's size; only lines that do not fit lower
        ' it.
        fsz(2) = usfosz
        fsz(3) = usfosz
        fsz(4) = usfosz
        fsz(5) = usfosz
        fsz(6) = usfosz
        '
        '   Commence second generation to end generation if lower population (ng)
        '
        For gene = 2 To ng
            Select Case gene
                Case 1 To 3
                    juice(gene) = 1
                Case 4
                    ' Condense factor from NUDjuis, 0 to 5. At 5, juice is about 0.83 for gene 4,
                    ' 0.75 for gene 5 and 0.67 for gene 6. Generations 2 and 3 always stay at 1.
                    juice(4) = 1 - (nt / 30)
                Case 5
                    juice(5) = 1 - (nt / 20)
                Case 6
                    juice(6) = 1 - (nt / 15)
                Case Else
                    juice(gene) = 1
            End Select
            '
            '
            drele = 360 / 2 ^ (gene - 1)
            ' Cleared for each generation, so no size found in an earlier one is read here.
            ReDim ustrxli(32, 4)
            For slice = 1 To 2 ^ (gene - 1)
                warads = (((slice - 1) / 2 ^ (gene - 1)) * 360)
                Select Case gene
                    Case 2
                        wastrs(1) = g2(slice, 1)
                        wastrs(2) = g2(slice, 2)
                        wastrs(3) = g2(slice, 3)
                        wastrs(4) = g2(slice, 4)
                    Case 3
                        wastrs(1) = g3(slice, 1)
                        wastrs(2) = g3(slice, 2)
                        wastrs(3) = g3(slice, 3)
                        wastrs(4) = g3(slice, 4)
                    Case 4
                        wastrs(1) = g4(slice, 1)
                        wastrs(2) = g4(slice, 2)
                        wastrs(3) = g4(slice, 3)
                        wastrs(4) = g4(slice, 4)
                    Case 5
                        wastrs(1) = g5(slice, 1)
                        wastrs(2) = g5(slice, 2)
                        wastrs(3) = g5(slice, 3)
                        wastrs(4) = g5(slice, 4)
                    Case 6
                        wastrs(1) = g6(slice, 1)
                        wastrs(2) = g6(slice, 2)
                        wastrs(3) = g6(slice, 3)
                        wastrs(4) = g6(slice, 4)
                End Select
                '
                '   Calculate the top line no of the the chart for the given generation starting at the nn line in the ancestor sector
                '
                For topl = nn To 1 Step -1
                    If wastrs(topl) = "" Then
                        Continue For
                    End If
                    tbarc = (nn - topl) / 2
                    Exit For
                Next topl
                '
                For ln = 1 To nn
                    '
                    '   final radius for a given ancestor circle line
                    '
                    warad = (((gene - 2) + ((nn + 1) - tbarc - ln) / (nn + 1)) * sechi) + cenrad
                    '
                    '   calc arc length available to display line in wastrs(ln)
                    '
                    ellcn(ln) = pi * warad * 2                     ' ellipse length of wastrs(ln)
                    ddele(ln) = ellcn(ln) * drele / 360
                    '
                    ' ascertain if the string has no characters
                    '
                    ftli(ln) = Len(Trim(wastrs(ln)))
                    If ftli(ln) <> 0 Then
                        '
                        If ln = 1 And tlb Then
                            Boc(True, fsz(gene))
                        Else
                            Boc(False, fsz(gene))
                        End If
                        For ftis = 1 To ftli(ln)
                            ustra(ftis) = Mid(wastrs(ln), ftis, 1)
                            ' Letters are measured one at a time and summed, the same way Arwri
                            ' places them, so the fit found here matches the length drawn there.
                            strsz = gg.MeasureString(ustra(ftis), cfon)
                            If ftis = 1 Then
                                hafhi = strsz.Height / 2
                            End If
                            ftlen(ftis) = strsz.Width
                        Next ftis       ' ftis
                        '
                        '   Calc arc length of the string if laid out flat in wastrs(ln); if the total width is larger
                        '   than the arc being displayed then reduce the font in proportion. The lowest font found in
                        '   each generation is applied to the whole generation.
                        '
                        linft(ln) = 0
                        For ftis = 1 To ftli(ln)
                            linft(ln) = linft(ln) + ftlen(ftis)   ' length of string in wastrs(ln)
                        Next ftis
                        '
                        linft(ln) = linft(ln) * juice(gene)
                        '
                        If linft(ln) * 1.05 > ddele(ln) Then    '  18.9.21 5% margin introduced between text curve / arc
                            '
                            '   adjust font to fit text into space provided
                            '
                            ustrxli(slice, ln) = usfosz * (ddele(ln) / (linft(ln) * 1.05))
                        End If
                        '
                    End If
                    Boc(False, fsz(gene))   ' 3.9.20
                Next ln
            Next slice
            '
            '   Calc lowest font size to be applied to the complete generation
            '
            For slice = 1 To 2 ^ (gene - 1)
                For ln = 1 To nn
                    ' Entries below 2, including the 0 left where a line already fits, are skipped
                    ' so they never become the font size.
                    If ustrxli(slice, ln) < 2 Then
                        Continue For
                    End If
                    If ustrxli(slice, ln) < fsz(gene) Then
                        fsz(gene) = ustrxli(slice, ln)
                    End If
                Next ln
            Next slice
            '
        Next gene
        Exit Sub
err_Dm2a6:
        MsgBox("C442", MsgBoxStyle.OkOnly, "Error during sector checks")
        '
    End Sub
    '
    Private Sub Boc(ByVal wha As Boolean, ByVal sizz As Single)
        '
        ' Script used for font change with/without bold
        '
        On Error GoTo err_Boc    ' 12.8.21
        Dim forsty As FontStyle

        If wha Then
            forsty = FontStyle.Bold
        Else
            forsty = FontStyle.Regular
        End If
        ' Size is in pixels. A size the Font constructor rejects, such as 0 from a truncated
        ' scale, is caught here, and cfon keeps its previous font.
        cfon = New Font(fonfam, sizz, forsty, GraphicsUnit.Pixel)
        '
        Exit Sub
err_Boc:
        MsgBox("C263", MsgBoxStyle.OkOnly, "Error determining font style")
        Exit Sub
    End Sub
    '
    Private Sub SaveDisplayedGraphTobmpFileToolStripMenuItem_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles SaveDisplayedGraphTobmpFileToolStripMenuItem.Click
        '
        '   Invokes the SaveFileDialog to save the bitmap representing the displayed graph to a graphics file
        '
        Dim tofile, lisch As String
        '
        SaveFileDialog1.InitialDirectory = slpng
        SaveFileDialog1.Filter = "Compressed Bitmap Files|*.png"
        SaveFileDialog1.Title = "Save Chart to a Graphics File"
        SaveFileDialog1.FileName = "*.png"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        tofile = SaveFileDialog1.FileName
        '
        Try
            If cbm IsNot Nothing Then

                cbm.Save(tofile)            ' Save Bitmap to File
                lisch = Path.GetDirectoryName(tofile)
                ' slpng is kept without a trailing separator, as GetDirectoryName returns it, and
                ' Diwri is given it with one added.
                If lisch = slpng Then        ' update path
                Else
                    If Directory.Exists(lisch) Then
                        '   set list path to directory in tofile
                        slpng = lisch
                        '   rewrite directory
                        Diwri("PNG", slpng & "\")
                    End If
                End If
                MsgBox("Displayed Chart has been saved to:" & vbCrLf & vbCrLf & tofile, MsgBoxStyle.OkOnly, "Save Request Successful")
            Else
                Beep()
                MsgBox("Displayed Chart has NOT been saved." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                       "Bitmap not formed, so nothing to save." & vbCrLf & "XXX < " & tofile & " > XXX", MsgBoxStyle.OkOnly, _
                       "FAILURE of Save Request")
            End If
        Catch ex As Exception
            MsgBox("TRY Exception", MsgBoxStyle.OkOnly, "Save Request")
        End Try
        '
    End Sub
    '
    Private Sub Cvyp()
        '
        whu = 0         ' refresh to black empty window
        ' With cbm cleared, saving reports that nothing was formed until Drin draws again.
        cbm = Nothing
        If ChtC.Image IsNot Nothing Then ChtC.Image = Nothing
        ChtC.Size = New Size(px, py)
        ChtC.BackColor = Color.White
        WholeChartToolStripMenuItem.Enabled = False
        ActualSizeChartToolStripMenuItem.Enabled = False
        ChartDimensionsToolStripMenuItem.Enabled = False
        '
    End Sub
    '
    Private Sub GraBld(ByVal max1 As Integer)
        '
        '   interrogate check boxes
        '
        Dim lny As Integer
        '
        For lny = 1 To max1
            ' Copies the bold boxes into cbd(1) to cbd(max1). Entries above max1 keep their
            ' previous values.
            Select Case lny
                Case 1
                    cbd(1) = Ck01.Checked : Continue For
                Case 2
                    cbd(2) = Ck02.Checked : Continue For
                Case 3
                    cbd(3) = Ck03.Checked : Continue For
                Case 4
                    cbd(4) = Ck04.Checked : Continue For
                Case 5
                    cbd(5) = Ck05.Checked : Continue For
                Case 6
                    cbd(6) = Ck06.Checked : Continue For
                Case 7
                    cbd(7) = Ck07.Checked : Continue For
                Case 8
                    cbd(8) = Ck08.Checked : Continue For
                Case 9
                    cbd(9) = Ck09.Checked : Continue For
                Case 10
                    cbd(10) = Ck10.Checked : Continue For
                Case 11
                    cbd(11) = Ck11.Checked : Continue For
                Case 12
                    cbd(12) = Ck12.Checked : Continue For
            End Select
        Next lny
    End Sub
    '
    Private Sub WholeChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WholeChartToolStripMenuItem.Click
        '
        '   First work out resize options and then change image size display satisfactorily.
        '
        whu = 0
        '
        ' Control has been automatically resized to fit within the parent control,
        '  therefore no scrollbars are visible.
        '
        HScrollBar1.Visible = False
        VScrollBar1.Visible = False
        ' Recall Property is the PictureBoxSizeMode.Zoom
        ChtC.SizeMode = PictureBoxSizeMode.Zoom
        '
        ' Reset ChtC Backcolor to Black
        '
        ChtC.BackColor = Color.Black
        ' Zoom mode fits the whole bitmap in the box, so no scroll bars are needed.
        ChtC.Image = cbm
        ActualSizeChartToolStripMenuItem.Enabled = True
        WholeChartToolStripMenuItem.Enabled = False
        '
    End Sub
    '
    Private Sub ActualSizeChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualSizeChartToolStripMenuItem.Click
        '
        '   First work out resize options and then change image size display satisfactorily.
        '
        whu = 0
        ' PictureBoxSizeMode set to Normal
        ChtC.SizeMode = PictureBoxSizeMode.Normal
        ChtC.Size = New Size(px, py)
        ChtC.Image = cbm
        '
        '   check if whole chart displayed and setup of visible scroll bars
        '
        DisplayScrollBars()
        SetScrollBarValues()
        ActualSizeChartToolStripMenuItem.Enabled = False
        WholeChartToolStripMenuItem.Enabled = True
        '
    End Sub
    '
    Private Sub ChartDimensionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartDimensionsToolStripMenuItem.Click
        '
        '   Print chart dimensions for information
        '
        MsgBox("Width " & Format(ix, "#####0") & ", Height " & Format(iy, "#####0"), MsgBoxStyle.OkOnly, "Chart Dimensions in pixels")
        '
    End Sub
    '
    Private Sub PictureBoxes_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB0.MouseUp, PB1.MouseUp, PB2.MouseUp, PB3.MouseUp, PB4.MouseUp, PB5.MouseUp
        '
        Dim t, u As Integer
        Dim MyControl As Object
        MyControl = PB0
        On Error GoTo err_PictureBoxes_MouseUp    ' 128.8.21

        ' The row comes from the third character of the sender's name, "PB3" giving 3, so the PB
        ' names must keep that form.
        t = Val(Mid(sender.name.ToString, 3, 1))
        u = e.Location.X
        ' Swatches are 15 pixels wide at a 17 pixel pitch, starting at x 3. Clicks in the 2 pixel
        ' gaps are ignored.
        Select Case u
            Case 3 To 17
                u = 0
            Case 20 To 34
                u = 1
            Case 37 To 51
                u = 2
            Case 54 To 68
                u = 3
            Case 71 To 85
                u = 4
            Case 88 To 102
                u = 5
            Case Else
                Exit Sub
        End Select         ' u
        '
        If u > mxco(t) Then
            Beep()
            Exit Sub
        End If
        '
        If u = cselco(t) Then
            Beep()
            Exit Sub
        End If
        cselco(t) = u
        '
        ' assign colours to buttons
        '
        Select Case t
            Case 0
                MyControl = PB0
            Case 1
                MyControl = PB1
            Case 2
                MyControl = PB2
            Case 3
                MyControl = PB3
            Case 4
                MyControl = PB4
            Case 5
                MyControl = PB5
        End Select
        ' Reassigning Image makes the box repaint, which moves the ring to the new column.
        MyControl.Image = cobm(t)
        '
        Exit Sub
err_PictureBoxes_MouseUp:
        MsgBox("C437", MsgBoxStyle.OkOnly, "Error - selected colour not utilised")
        '
    End Sub
    '
    Private Sub PB0_Paint(sender As Object, e As PaintEventArgs) Handles PB0.Paint
        '
        '
        Dim mako As Graphics
        mako = e.Graphics
        On Error GoTo err_PB0_Paint    ' 20.7.21
        '
        Rcing(mako, 0)
        Exit Sub
        '
err_PB0_Paint:
        MsgBox("C720", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    '
    Private Sub PB1_Paint(sender As Object, e As PaintEventArgs) Handles PB1.Paint
        Dim mako As Graphics
        mako = e.Graphics
        On Error GoTo err_PB1_Paint    ' 20.7.21
        '
        Rcing(mako, 1)
        Exit Sub
        '
err_PB1_Paint:
        MsgBox("C721", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    '
    Private Sub PB2_Paint(sender As Object, e As PaintEventArgs) Handles PB2.Paint
        Dim mako As Graphics
        mako = e.Graphics
        On Error GoTo err_PB2_Paint    ' 20.7.21
        '
        Rcing(mako, 2)
        Exit Sub
        '
err_PB2_Paint:
        MsgBox("C722", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    '
    Private Sub PB3_Paint(sender As Object, e As PaintEventArgs) Handles PB3.Paint
        Dim mako As Graphics
        mako = e.Graphics
        On Error GoTo err_PB3_Paint    ' 20.7.21
        '
        Rcing(mako, 3)
        Exit Sub
        '
err_PB3_Paint:
        MsgBox("C723", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    '
    Private Sub PB4_Paint(sender As Object, e As PaintEventArgs) Handles PB4.Paint
        Dim mako As Graphics
        mako = e.Graphics
        On Error GoTo err_PB4_Paint    ' 20.7.21
        '
        Rcing(mako, 4)
        Exit Sub
        '
err_PB4_Paint:
        MsgBox("C724", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    '
    Private Sub PB5_Paint(sender As Object, e As PaintEventArgs) Handles PB5.Paint
        Dim mako As Graphics
        mako = e.Graphics
        On Error GoTo err_PB5_Paint    ' 20.7.21
        '
        Rcing(mako, 5)
        Exit Sub
        '
err_PB5_Paint:
        MsgBox("C725", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    '
    Private Sub Rcing(gj As Graphics, ki As Integer)
        Dim fgd As Integer      ' must be integers or gj.drawrectangle reports error on boxes b & c
        On Error GoTo err_Rcing    ' 27.7.21
        ' Uses the same 17 pixel pitch as the click zones. For column 2, fgd is 37 and the outer
        ' square spans x 34 to 54.
        fgd = 3 + (cselco(ki) * 17)
        gj.DrawRectangle(Pens.Black, fgd - 3, 0, 20, 20)        ' outer black border
        gj.DrawRectangle(Pens.White, fgd - 2, 1, 18, 18)        ' inner white border
        gj.DrawRectangle(Pens.Black, fgd - 1, 2, 16, 16)        ' inner black border
        Exit Sub
        ' 
err_Rcing:
        MsgBox("C939 - Drawing of Colour Selector Square unsuccessful", MsgBoxStyle.OkOnly, "Repaint")
    End Sub
    '
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("This page enables a Circle Ancestor Chart to be drawn." & vbCrLf & _
               "When an acceptable chart has been drawn " & vbCrLf & _
            "it may be saved to a compressed bitmap file (.png)" & vbCrLf, MsgBoxStyle.OkOnly, _
            "About Circle Ancestor Chart")
    End Sub
    '
    Private Sub FontChartSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FontChartSizeToolStripMenuItem.Click
        MsgBox("The size of the chart in pixels is controlled by the Font Size" & vbCrLf & _
               "selected by the user." & vbCrLf & vbCrLf & _
               "The default font size is 12 pt which gives a satisfactory print" & vbCrLf & _
               "resolution for a chart that is to be inserted into an A4 page" & vbCrLf & _
               "document. If higher resolution is required then increase font" & vbCrLf & _
               "size up to 36 pt." & vbCrLf & vbCrLf & _
               "The user selected font size is used in the second generation" & vbCrLf & _
               "ancestor sectors (the parents of the subject). Depending on" & vbCrLf & _
               "the amount of text in the 'older' generations the font size" & vbCrLf & _
               "reduces by an appropriate amount to fit the space available." & vbCrLf & _
               "The user selected font size is also used in the subject " & vbCrLf & _
               "(youngest generation) centre circle. However, the user is" & vbCrLf & _
               "provided with the opportunity to adjust this size in order to" & vbCrLf & _
               "respond to the specific text layout." & vbCrLf & vbCrLf & bcauz, MsgBoxStyle.OkOnly, _
               "Font/Chart size")
    End Sub
    '
End Class
