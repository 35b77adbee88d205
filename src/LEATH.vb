''' <summary>
''' Draws a semicircular fan chart into a bitmap and shows it in the ChtL picture box, either at
''' full size with scroll bars or zoomed to fit. Drin builds a chart through two paints of ChtL,
''' steered by the whu field. With whu 7, the paint measures text to set sechi, cenrad, fsz and
''' juice, and Drin then sizes the bitmap from those numbers. With whu 2, DrawToBitmap repaints into
''' that bitmap through ConcenNet, Arwri and DiaT. Every text routine measures and draws with the
''' shared field cfon, so Boc must set style and size before each measurement; the six colour boxes
''' keep their choices in cselco, which every drawing routine reads when building brushes.
''' </summary>
Public Class LEATH
    ''' <summary>
    ''' ChtL_Paint acts only on 7 (measure) and 2 (draw the chart); 0 and any other value make it
    ''' draw nothing, and it sets whu back to 0 after every paint.
    ''' </summary>
    Dim whu As Integer                              'Code for setting for Draw
    Dim fonfam As System.Drawing.FontFamily = System.Drawing.FontFamily.GenericSansSerif                           'Default Font
    ''' <summary>
    ''' Replaced, not edited, by Boc and the text routines, so whichever routine ran last decides
    ''' the font the next measurement uses.
    ''' </summary>
    Dim cfon As New System.Drawing.Font(fonfam, 12, FontStyle.Regular, GraphicsUnit.Pixel)   'Initial Chart Font
    Dim ng As Integer                               'No of Generns entire Chart
    Dim nn As Integer                               'Max no of names Displayed
    Dim bdr As Integer                              'No of pix for Chart Border Thickness
    Dim gen As Integer
    Dim usfosz As Single                            'FONt sIZE IN PIXELS
    Dim usfohi As Single                            'Heigth in pixels of selected font for ANCESTOR sECTOR LINES
    Dim ug1foud As Integer                          'Increase/Decrease in text size for Subject
    Dim ug1txud As Integer                          'Raise/Lower text for subject
    Dim ug1diamadj As Integer                       'Increase/Decrease semicircle diameter as an extra to the width allowed for sector
    Dim ainc1r As Integer


    Dim tlb As Boolean                              'Use BoldFont for Top ancestral sector line
    ''' <summary>
    ''' Set in DmGen1 to (nn + 1) line heights, so each ring holds nn lines plus one line of
    ''' spacing.
    ''' </summary>
    Dim sechi As Integer                            'The height of each Generations Ancestor Sector
    ''' <summary>
    ''' Set in DmGen1 from the subject text and never smaller than sechi.
    ''' </summary>
    Dim cenrad As Integer                           'Radius of central Semicircle
    Dim usstrsz As SizeF                            'Used to measure a string for output

    Dim g1fosz As Single                            'Font Size for 1st generation
    Dim g1fohi As Single                            'Heigth of font for 1st gen

    Dim onemx As Integer

    Dim ylin As Boolean

    Dim hh As Integer                               'The picturebox height
    Dim xc As Integer                               'x centre of display area
    Dim yc As Integer                               'y centre
    Dim px As Integer                               'width of picturebox 
    Dim py As Integer                               'Hei of picturebox

    Dim ix As Integer                               'Width of Image Bitmap  
    Dim iy As Integer                               'Height Image Bitmap
    ''' <summary>
    ''' Covers the whole ix by iy bitmap when the chart is drawn into it.
    ''' </summary>
    Dim ctarg As Rectangle
    Dim cbm As Bitmap                               'The Chart Bitmap
    Dim cbd(12) As Boolean                          'Bold settings for subject text lines
    ''' <summary>
    ''' Indexed by generation 2 to 6; Dm2a6 starts each entry at usfosz and only ever lowers it.
    ''' </summary>
    Dim fsz(6) As Single                            'min font size to fit sector
    ''' <summary>
    ''' Generations 2 and 3 stay at 1; Dm2a6 lowers generations 4 to 6 from the NUDjuis setting.
    ''' </summary>
    Dim juice(6) As Single                          'Text condense factor for older generations

    Const pi As Double = 3.141592653589793

    Dim wseclin(8) As String
    Dim cselco(5) As Integer                        'CURRENTLY SELECTED COLOURS
    ''' <summary>
    ''' True from the end of LEATH_Load until Drin starts, so only the first activation after
    ''' loading draws a chart.
    ''' </summary>
    Dim dupai As Boolean


    Private Sub LEATH_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If dupai = True Then
            Drin()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the chart area redraws it with whatever settings the controls now hold.
    ''' </summary>
    Private Sub ChtL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChtL.Click
        Drin()
    End Sub


    Private Sub LEATH_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Cvyp()
    End Sub

    Private Sub LEATH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'CHECKING/-SETTINGS
        Dim i, j As Integer
        Dim oPB As Object = PB0

        Me.Location = New Size(12, 5)

        ' The view box is fixed at 992 by 439, and these px and py values are restored whenever
        ' the actual-size view is shown.
        px = 992
        py = 439
        ChtL.Width = px
        ChtL.Height = py
        hh = ChtL.Height
        ' Centre of the view box; Drin later replaces xc and yc with values worked out from the
        ' bitmap width.
        xc = px \ 2 - 1
        yc = py \ 2 - 1

        ' The bars are made children of ChtL so that the Dock settings in Drin place them along
        ' its bottom and right edges.
        HScrollBar1.Parent = ChtL
        HScrollBar1.Visible = False
        VScrollBar1.Parent = ChtL
        VScrollBar1.Visible = False

        ' Starts at 18 px, the same lower bound that CmdSelFon_Click enforces.
        cfon = New System.Drawing.Font(fonfam, 18, FontStyle.Regular, GraphicsUnit.Pixel)   'INITIAL cHART FONT
        usfosz = cfon.Size
        TbActFon.Font = cfon
        TbActFon.Text = fonfam.Name
        TbFonSty.Text = cfon.Style.ToString
        TbSizPix.Text = cfon.Size.ToString

        ' Only the first fonemx bold boxes are usable, because GraBld and the subject loops read
        ' cbd only up to fonemx.
        For j = 1 To 12
            Dim b As Boolean
            If j <= fonemx Then
                b = True
            Else
                b = False
            End If
            Select Case j
                Case 1
                    Ck01.Enabled = b
                Case 2
                    Ck02.Enabled = b
                Case 3
                    Ck03.Enabled = b
                Case 4
                    Ck04.Enabled = b
                Case 5
                    Ck05.Enabled = b
                Case 6
                    Ck06.Enabled = b
                Case 7
                    Ck07.Enabled = b
                Case 8
                    Ck08.Enabled = b
                Case 9
                    Ck09.Enabled = b
                Case 10
                    Ck10.Enabled = b
                Case 11
                    Ck11.Enabled = b
                Case 12
                    Ck12.Enabled = b
            End Select
        Next

        ' Each colour box PB0 to PB5 takes its image from cobm with the same index; the boxes'
        ' Paint handlers then ring the selected square.
        For i = 0 To 5
            Select Case i
                Case 0
                    oPB = PB0
                Case 1
                    oPB = PB1
                Case 2
                    oPB = PB2
                Case 3
                    oPB = PB3
                Case 4
                    oPB = PB4
                Case 5
                    oPB = PB5
            End Select

            oPB.Image = cobm(i)
        Next

        WholeChartToolStripMenuItem.Enabled = True
        ActualSizeChartToolStripMenuItem.Enabled = False
        ChartDimensionsToolStripMenuItem.Enabled = True

        dupai = True
    End Sub
    Private Sub DisplayScrollBars()
        ' whu 0 keeps any paint raised by showing or hiding a bar from drawing anything of its
        ' own.
        whu = 0
        ' Each bar shows when the image overhangs the control, so no part of it is out of reach.
        If ChtL.Width < ChtL.Image.Width Then
            HScrollBar1.Visible = True
        Else
            HScrollBar1.Visible = False
        End If

        If ChtL.Height < ChtL.Image.Height Then
            VScrollBar1.Visible = True
        Else
            VScrollBar1.Visible = False
        End If
    End Sub
    Private Sub HandleScroll(ByVal sender As Object, ByVal se As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll, HScrollBar1.Scroll
        ' Determine the 'currently visible' part of the image (ViewPort)
        ' and draw it in the picture box
        Dim gr As Graphics
        gr = ChtL.CreateGraphics()
        whu = 0
        ' Value changes only after this event, so the bar being moved takes its new value now.
        If sender Is HScrollBar1 Then HScrollBar1.Value = se.NewValue Else VScrollBar1.Value = se.NewValue
        ' Copies the part of the image that starts at the two bar values onto the control, leaving
        ' out the strip each bar covers; with HScrollBar1.Value 200, image column 200 lands at the
        ' control's left edge.
        gr.DrawImage(ChtL.Image, New Rectangle(0, 0, ChtL.Right - VScrollBar1.Width, ChtL.Bottom - HScrollBar1.Height), _
                    New Rectangle(HScrollBar1.Value, VScrollBar1.Value, ChtL.Right - VScrollBar1.Width, ChtL.Bottom - HScrollBar1.Height), _
                    GraphicsUnit.Pixel)
        gr.Dispose()
        ' 6 matches no case in ChtL_Paint, so that handler does no drawing during the Update that
        ' follows.
        whu = 6
        ChtL.Update()
    End Sub
    Private Sub SetScrollBarValues()
        ' when the form is loaded or when the picture box is being resized, 
        ' adjust the minima and maxima and the large change values
        ' to the image and picture box sizes
        whu = 0
        VScrollBar1.Minimum = 0
        HScrollBar1.Minimum = 0
        ' Maximum is how far the image overhangs the client area; when the image fits, the earlier
        ' Maximum is kept.
        If ChtL.Image.Size.Width - ChtL.ClientSize.Width > 0 Then
            HScrollBar1.Maximum = ChtL.Image.Size.Width - ChtL.ClientSize.Width
        End If
        ' When the other bar is showing it hides part of the view, so the range grows by that
        ' bar's width.
        If VScrollBar1.Visible Then
            HScrollBar1.Maximum = HScrollBar1.Maximum + VScrollBar1.Width
        End If
        HScrollBar1.LargeChange = HScrollBar1.Maximum / 10
        HScrollBar1.SmallChange = HScrollBar1.Maximum / 20
        ' A scroll bar lets the user reach only Maximum - LargeChange + 1, so LargeChange is added
        ' back. Example: an image 1320 wide in a 992 client, with a vertical bar 17 wide, gives
        ' 328 + 17 = 345, LargeChange 34, SmallChange 17, Maximum 379, and a highest reachable
        ' value of 346.
        HScrollBar1.Maximum = HScrollBar1.Maximum + HScrollBar1.LargeChange

        If ChtL.Image.Size.Height - ChtL.ClientSize.Height > 0 Then
            VScrollBar1.Maximum = ChtL.Image.Size.Height - ChtL.ClientSize.Height
        End If
        If HScrollBar1.Visible Then
            VScrollBar1.Maximum = VScrollBar1.Maximum + HScrollBar1.Height
        End If
        VScrollBar1.LargeChange = VScrollBar1.Maximum / 10
        VScrollBar1.SmallChange = VScrollBar1.Maximum / 20
        VScrollBar1.Maximum = VScrollBar1.Maximum + VScrollBar1.LargeChange

    End Sub

    Private Function Arwri(ByVal gr As System.Drawing.Graphics)
        'This routine writes the text to the ancestor sectors from the 2nd generation onwards
        'character by character, each character being rotated to its place on the sector arc.
        'Font heights are measured to place the text vertically.
        'Font widths are measured to centre the text horizontally in the sector.
        'The subject text is then written in the centre semicircle.

        Dim wsx As Single           'half height of the first character of a line
        Dim aimg As Single          'offset for lines left empty
        Dim chang, hchang, cng As Single
        Dim arcwid() As Double
        Dim j3 As Integer
        Dim radia() As Single
        Dim ang2, sumang As Single
        Dim wl1(4) As String
        Dim rang As Single
        Dim i2, lgl As Integer
        Dim wid1 As Single
        Dim i1 As Integer
        Dim offs As Single
        Dim i3 As Integer
        Dim prvang As Single
        Dim ltxt() As Integer
        Dim bcoll As Brush
        Dim hei1 As Integer
        Dim wtext(4) As Single
        ltxt = New Integer(4) {}
        Dim cdiv As Pen
        Dim wNa(80) As String
        Dim max1 As Integer
        Dim dis() As Single
        Dim ang1 As Single
        Dim bcol As Brush
        Dim chsz As SizeF
        Dim bcol8 As Brush
        Dim wmod, szm As Integer
        Dim hsz As SizeF
        Dim wsiz(80) As Single
        Dim lstl As Integer
        arcwid = New Double(4) {}
        dis = New Single(4) {}
        radia = New Single(4) {}
        ' Brushes follow the colour choices in cselco; bcol8, from colour slot 2, paints all the
        ' text.
        bcol = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(255, ko(0, cselco(0), 0), ko(0, cselco(0), 1), ko(0, cselco(0), 2)))
        bcoll = New SolidBrush(System.Drawing.Color.FromArgb(255, ko(1, cselco(1), 0), ko(1, cselco(1), 1), ko(1, cselco(1), 2)))
        cdiv = New System.Drawing.Pen(bcoll)
        bcol8 = New SolidBrush(System.Drawing.Color.FromArgb(255, ko(2, cselco(2), 0), ko(2, cselco(2), 1), ko(2, cselco(2), 2)))
        '-------------------
        'turn on error trap
        '-------------------
        On Error GoTo L0
        wmod = CInt(NUDartxt.Value) 'raise/lower text adjuster

        ' Generation j3 has 2^(j3-1) sectors of cng degrees each (generation 4 has 8 sectors of
        ' 22.5 degrees), and ang1 is where sector i3 starts, counted from the left end of the base
        ' line.
        For j3 = 2 To ng
            cng = CSng(180 / (2 ^ (j3 - 1)))
            For i3 = 1 To 2 ^ (j3 - 1)
                ang1 = CSng((i3 - 1) / 2 ^ (j3 - 1) * 180)

                ' wl1(1) to wl1(4) take columns 1 to 4 of row i3 from the array picked by j3.
                Select Case j3
                    Case 2
                        wl1(1) = g2(i3, 1)
                        wl1(2) = g2(i3, 2)
                        wl1(3) = g2(i3, 3)
                        wl1(4) = g2(i3, 4)
                    Case 3
                        wl1(1) = g3(i3, 1)
                        wl1(2) = g3(i3, 2)
                        wl1(3) = g3(i3, 3)
                        wl1(4) = g3(i3, 4)
                    Case 4
                        wl1(1) = g4(i3, 1)
                        wl1(2) = g4(i3, 2)
                        wl1(3) = g4(i3, 3)
                        wl1(4) = g4(i3, 4)
                    Case 5
                        wl1(1) = g5(i3, 1)
                        wl1(2) = g5(i3, 2)
                        wl1(3) = g5(i3, 3)
                        wl1(4) = g5(i3, 4)
                    Case 6
                        wl1(1) = g6(i3, 1)
                        wl1(2) = g6(i3, 2)
                        wl1(3) = g6(i3, 3)
                        wl1(4) = g6(i3, 4)
                End Select

                'find the last line holding text
                For lstl = nn To 1 Step -1
                    If wl1(lstl) = "" Then Continue For
                    ' aimg moves a sector that has fewer lines outward by half the unused lines,
                    ' so its text sits midway in the ring; if every line is empty, the loop leaves
                    ' lstl at 0 and nothing is drawn for that sector.
                    aimg = CSng((nn - lstl) / 2)
                    Exit For
                Next

                For i1 = 1 To nn
                    If i1 <= lstl Then
                        dis(i1) = (j3 - 2 + (nn + 1 - aimg - i1) / (nn + 1)) * sechi + cenrad  'radius of lower edge of line
                        radia(i1) = CSng(pi * dis(i1) * 2)
                        ' Arc length of this sector at that radius: the circumference times
                        ' cng/360.
                        arcwid(i1) = radia(i1) * cng / 360
                        ang2 = CSng((i3 - 1 + 0.5) / 2 ^ (j3 - 1) * 360)
                        ltxt(i1) = Len(Trim(wl1(i1)))

                        ' Only the first line can be bold, and only when KbTLB is ticked; every
                        ' line uses its generation's size fsz(j3) from Dm2a6.
                        If i1 = 1 And tlb Then
                            Boc(True, fsz(j3))
                        Else
                            Boc(False, fsz(j3))
                        End If

                        For i2 = 1 To ltxt(i1)
                            wNa(i2) = Mid(wl1(i1), i2, 1)
                            ' Each character is measured on its own so the text can be laid round
                            ' the arc one glyph at a time.
                            chsz = gr.MeasureString(wNa(i2), cfon) 'string size in pixels
                            If i2 = 1 Then wsx = chsz.Height / 2
                            ' juice scales only the spacing between characters; glyphs are still
                            ' drawn at full cfon width, so values under 1 pull the letters closer
                            ' together.
                            wsiz(i2) = chsz.Width * juice(j3)
                        Next

                        wtext(i1) = 0
                        For i2 = 1 To ltxt(i1)
                            wtext(i1) = wtext(i1) + wsiz(i2)
                        Next

                        'angle offset to centre the text in the sector
                        offs = CSng((arcwid(i1) - wtext(i1)) / 2 / arcwid(i1) * cng)
                        ' Text wider than the arc starts at the sector edge rather than before it.
                        ' Example: arcwid 200, wtext 150 and cng 45 give offs (50 / 2 / 200) * 45
                        ' = 5.625 degrees.
                        If offs < 0 Then offs = 0

                        sumang = 0
                        prvang = 0
                        For i2 = 1 To ltxt(i1)
                            ' arcwid times 2^(j3-1) is half the circumference, pi times the
                            ' radius, so chang is the angle in degrees this character spans at
                            ' this radius.
                            chang = CSng(wsiz(i2) / (arcwid(i1) * 2 ^ (j3 - 1)) * 180)
                            ' sumang adds the previous character's angle, so each character starts
                            ' where the one before ended; the first starts at the offset alone.
                            sumang += prvang
                            prvang = chang
                            ' At rotation 0 the point (0, -dis) is straight up, so subtracting 90
                            ' puts angle 0 at the left end of the base line, and the text runs
                            ' clockwise over the top.
                            rang = ang1 + offs + sumang - 90
                            wid1 = wsiz(i2) / 2
                            hchang = chang / 2
                            gr.RotateTransform(rang)
                            ' Drawing at -dis - wsx puts the character's middle on the line's
                            ' radius, since wsx is half a character's height.
                            gr.DrawString(wNa(i2), cfon, bcol8, 0, -dis(i1) - wsx)
                            ' The rotation is undone at once, so the next character and the
                            ' subject text start from the translated origin with no rotation.
                            gr.RotateTransform(rang * -1)
                        Next
                        Boc(False, fsz(j3))
                    End If
                Next i1
            Next i3
        Next j3

        'write in subject
        '----------------
        j3 = 1
        ' The subject uses up to fonemx lines, and GraBld first copies the bold boxes into cbd.
        max1 = fonemx
        GraBld(max1)
        For i1 = 1 To max1
            If g1(1, i1) = "" Then Continue For
            If cbd(i1) Then
                Boc(True, g1fosz)
            Else
                Boc(False, g1fosz)
            End If
            hsz = gr.MeasureString(g1(1, i1), cfon)
            ' Half the line width, so the line is drawn centred on the chart's middle x.
            lgl = Int(hsz.Width) \ 2
            hei1 = Int(hsz.Height)
            szm = 0 - (max1 + 2 - i1) * hei1
            ' ug1txud, from NUDtx1, raises the whole block when it is positive.
            gr.DrawString(g1(1, i1), cfon, bcol8, 0 - lgl, 0 + szm - ug1txud)
        Next i1
        'restore original font details after first gen text printed

        Boc(False, usfosz)

        Return True
        '-----------
L0:
        MsgBox("L195", MsgBoxStyle.OkOnly, "Error in writing")
    End Function
    Private Function DiaT(ByVal gr As System.Drawing.Graphics) As Boolean
        Dim sq1wid As Integer
        Dim ydraw As Single
        Dim bgn As Brush
        Dim temper As Single
        Dim bls As Brush
        Dim fam1 As FontFamily
        Dim fsize As Single 'used to hold font size as chart title font is enlarged
        Dim sfom, xdraw, chhi, uhei, vofs, rwid As Single
        Dim usom As String
        Dim bkcol8 As Brush = New SolidBrush(System.Drawing.Color.FromArgb(255, ko(2, cselco(2), 0), ko(2, cselco(2), 1), ko(2, cselco(2), 2)))
        bls = New SolidBrush(System.Drawing.Color.FromArgb(255, 64, 64, 64))
        bgn = New SolidBrush(System.Drawing.Color.FromArgb(255, 0, 128, 0))

        On Error GoTo L0

        ' fsize and fam1 keep the font in use so it can be restored at the end; each block below
        ' scales its text to a share of the chart width ix.
        fsize = cfon.Size
        fam1 = fonfam
        fonfam = FontFamily.GenericSansSerif

        'Chart title in upper left corner
        sfom = 0.5
        usom = Trim(TbChtTtl.Text)
        Dim ubsz As SizeF
        ' With an empty title the title block is skipped.
        If usom = "" Then GoTo 100
        cfon = New System.Drawing.Font(fonfam, fsize, FontStyle.Bold, GraphicsUnit.Pixel)
        Boc(True, Int(cfon.Size))
        ubsz = gr.MeasureString(usom, cfon) 'string size in pixels

        rwid = Int(ubsz.Width)
        If Len(usom) < 5 Then
            ' Titles under 5 characters are measured as if 4/Len times wider, so a short title is
            ' not blown up to fill a quarter of the width; a 3-letter title 60 px wide counts as
            ' 80 px.
            rwid = rwid * (4 / Len(usom))
        End If
        uhei = Int(ubsz.Height)

        ' Scales the title to a quarter of ix: with ix 1320 and rwid 80 the factor is 4.125, so an
        ' 18 px font becomes 74 px.
        temper = 0.25 * ix / rwid
        Boc(True, Int(cfon.Size * temper))
        ubsz = gr.MeasureString("F", cfon) 'string size in pixels
        uhei = ubsz.Height
        sq1wid = Int(ubsz.Width / 4)
        ' The title starts a quarter of an F's width left of the border and a sixth of a line
        ' height above it.
        gr.DrawString(usom, cfon, bkcol8, bdr - sq1wid, bdr - Int(uhei / 6.5))

        boc(False, fsize)
100:

        'Drawn with 2^G Ancestors software in lower left corner
        '======================================================
        cfon = New System.Drawing.Font(fonfam, fsize, FontStyle.Bold, GraphicsUnit.Pixel)
        usom = "Drawn with 2^G Ancestors software"

        ubsz = gr.MeasureString(usom, cfon) 'string size in pixels
        rwid = Int(ubsz.Width)
        ' The credit line takes 16 percent of ix, and sfom keeps this factor for the last string
        ' in the lower right.
        temper = 0.16 * ix / rwid
        sfom = temper
        Boc(True, Int(cfon.Size * temper))
        ubsz = gr.MeasureString("F", cfon)
        sq1wid = Int(ubsz.Width / 4)
        chhi = ubsz.Height
        vofs = 0.1 * chhi
        xdraw = bdr - sq1wid
        ' The credit line's top sits one text height above the bottom border.
        ydraw = iy - bdr - chhi

        usom = "Drawn with "
        gr.DrawString(usom, cfon, bls, xdraw, ydraw)
        ubsz = gr.MeasureString(usom, cfon)
        xdraw += ubsz.Width
        usom = "2"
        ' The 2 is drawn lower and the G higher, each by a tenth of the text height, and each
        ' advance is trimmed (0.7, 0.6 and 0.95 of the measured width) to close up the spacing
        ' between the separately drawn pieces.
        gr.DrawString(usom, cfon, bgn, xdraw, ydraw + vofs)
        ubsz = gr.MeasureString(usom, cfon)
        xdraw = xdraw + ubsz.Width * 0.7
        usom = "G"
        gr.DrawString(usom, cfon, bgn, xdraw, ydraw - vofs)
        ubsz = gr.MeasureString(usom, cfon)
        xdraw = xdraw + ubsz.Width * 0.6
        usom = " Ancestors"
        gr.DrawString(usom, cfon, bgn, xdraw, ydraw)
        ubsz = gr.MeasureString(usom, cfon)
        xdraw = xdraw + ubsz.Width * 0.95
        usom = " software"
        gr.DrawString(usom, cfon, bls, xdraw, ydraw)

        'Draw DATE in upper RH corner
        '============================
        usom = "Draw Date " & Format(Now, "yyyy.MM.dd")

        ubsz = gr.MeasureString(usom, cfon) 'string size in pixels
        rwid = ubsz.Width
        ' The date fills 20 percent of ix and is right-aligned against the border.
        temper = 0.2 * ix / rwid
        Boc(True, Int(cfon.Size * temper))
        ubsz = gr.MeasureString(usom, cfon) 'string size in pixels
        rwid = ubsz.Width
        uhei = ubsz.Height
        gr.DrawString(usom, cfon, bls, ix - bdr - Int(rwid), bdr - Int(uhei / 6.5))

        Boc(False, fsize)
        '_____-----------------=================-=----------========================-----------
        fonfam = FontFamily.GenericMonospace
        cfon = New System.Drawing.Font(fonfam, fsize, FontStyle.Bold, GraphicsUnit.Pixel)
        '_____-----------------=================-=----------========================-----------

        usom = "www.mirivia.co.uk"

        ubsz = gr.MeasureString(usom, cfon) 'string size in pixels
        rwid = ubsz.Width
        Boc(True, Int(cfon.Size * sfom))
        ubsz = gr.MeasureString(usom, cfon) 'string size in pixels
        rwid = ubsz.Width
        uhei = ubsz.Height

        gr.DrawString(usom, cfon, bls, ix - bdr - Int(rwid), ydraw)
        'font back to original style and size
        Boc(False, fsize)
        ' fonfam and cfon return to the family and size saved at the start, in regular style, so
        ' the title fonts do not carry into the next measuring pass.
        fonfam = fam1

        cfon = New System.Drawing.Font(fonfam, fsize, FontStyle.Regular, GraphicsUnit.Pixel)
        Return True
L0:
        MsgBox("L491", MsgBoxStyle.OkOnly, "Error in writing details")
    End Function
    Private Sub ConcenNet(ByVal gr As System.Drawing.Graphics)
        'The Concentric arcs form a net of sectors around the centre semicircle.
        'the centre of the arcs is at the centre of the chart base line
        Dim cx, rx, ang2, ry, cosang As Single
        Dim j As Integer
        Dim recti As Rectangle
        Dim i As Integer
        Dim b1, bcoll As Brush
        Dim cdiv As Pen
        Dim b0xx As Brush
        Dim discor, wid As Integer

        Dim bwht As Brush = Brushes.White
        ' Sector fills alternate between colour slots 3 and 4; slot 0 fills the centre semicircle
        ' and slot 1 draws the lines.
        b0xx = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(255, ko(3, cselco(3), 0), ko(3, cselco(3), 1), ko(3, cselco(3), 2)))
        b1 = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(255, ko(4, cselco(4), 0), ko(4, cselco(4), 1), ko(4, cselco(4), 2)))

        Dim bcol8 As Brush = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(255, ko(0, cselco(0), 0), ko(0, cselco(0), 1), ko(0, cselco(0), 2)))
        bcoll = New SolidBrush(System.Drawing.Color.FromArgb(255, ko(1, cselco(1), 0), ko(1, cselco(1), 1), ko(1, cselco(1), 2)))
        cdiv = New System.Drawing.Pen(bcoll)

        On Error GoTo L1

        Dim ang1 As Single
        ' Rings are filled from the outermost inward as whole pies from the centre, so each
        ' smaller pie covers the inner part of the larger one and only a band sechi wide stays
        ' visible for each generation.
        For j = ng To 1 Step -1
            ' Outer radius of generation j: cenrad for j 1, and cenrad + 2 * sechi for j 3.
            wid = (j - 1) * sechi + cenrad
            recti = New Rectangle(-wid, -wid, wid * 2, wid * 2)

            discor = 2 ^ (j - 1)
            ang1 = CSng(180 / discor)

            For i = 1 To discor
                ' Generation 1 has no sectors; only the centre semicircle is painted for it,
                ' further down.
                If j = 1 Then Exit For  'flow back to concentricloop start
                ang2 = CSng(((i - 1) / discor) * 180)
                ' GDI+ measures angles clockwise from the positive x axis, so -180 is the left end
                ' of the base line and the pies sweep over the top; with discor 4 and i 2, the pie
                ' runs from -135 for 45 degrees.
                cosang = ang2 - 180

                ' Odd sectors get b0xx and even ones b1, so neighbouring sectors differ.
                If i Mod 2 = 0 Then
                    bwht = b1
                Else
                    bwht = b0xx
                End If

                If j = 2 Then
                    Select Case i
                        Case 1
                            bwht = b0xx
                        Case 2
                            bwht = b1
                        Case Else
                    End Select
                End If

                gr.FillPie(bwht, recti, cosang, ang1)
                cosang = ang2

            Next
        Next

        ' A sweep of -180 from 0 fills the upper half disc on top of the inner pies.
        gr.FillPie(bcol8, 0 - cenrad, 0 - cenrad, cenrad * 2, cenrad * 2, 0, -180)

        'draw Concentric net
        For j = 1 To ng
            wid = (j - 1) * sechi + cenrad
            recti = New Rectangle(-wid, -wid, wid * 2, wid * 2)
            ' Each arc is the outer edge of generation j.
            gr.DrawArc(cdiv, recti, 0, -180)

            discor = 2 ^ (j - 1)
            For i = 1 To discor

                If j = 1 Then Exit For  'flow back to concentricloop start

                'Draw lines for edge of sector
                ang2 = CSng(((i - 1) / discor) * 180 - 90)
                rx = CSng(ang2 * pi / 180)
                ry = Math.Sin(rx)
                cx = Math.Cos(rx)
                gr.DrawLine(cdiv, ry * ((j - 2) * sechi + cenrad), -(cx * ((j - 2) * sechi + cenrad)), ry * ((j - 1) * sechi + cenrad), -(cx * ((j - 1) * sechi + cenrad)))

            Next


        Next
        ' The base line runs from the left of the centre semicircle to the right end of the outer
        ' ring; left of -cenrad it is already drawn by each ring's first radial line.
        gr.DrawLine(cdiv, 0 - cenrad, 0, cenrad + sechi * (ng - 1), 0)

        Exit Sub
L1:
        MsgBox("L365", MsgBoxStyle.OkOnly, "Error in net construction")

    End Sub

    Private Sub CmdSelFon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelFon.Click
        'using fontDialog to set UserFont Attributes
        If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            fonfam = FontDialog1.Font.FontFamily
            ' The size is clamped to 18 to 48 and used as a pixel count: a 12 point choice gives
            ' 18 px, and 60 gives 48.
            If FontDialog1.Font.Size > 48 Then
                cfon = New System.Drawing.Font(fonfam, 48, FontStyle.Regular, GraphicsUnit.Pixel)

            Else
                cfon = New System.Drawing.Font(fonfam, FontDialog1.Font.Size, FontStyle.Regular, GraphicsUnit.Pixel)

            End If

            If FontDialog1.Font.Size < 18 Then cfon = New System.Drawing.Font(fonfam, 18, FontStyle.Regular, GraphicsUnit.Pixel)

            TbActFon.Font = cfon
            TbActFon.Text = fonfam.Name
            TbFonSty.Text = cfon.Style.ToString
            TbSizPix.Text = cfon.Size.ToString
            ' usfosz drives sechi, cenrad and every sector font size at the next redraw.
            usfosz = cfon.Size

        End If
    End Sub

    Public Function Drin() As Boolean
        'This routine is called when a new drawing is required
        On Error GoTo L0

        ' Cleared so that later activations of the form no longer redraw.
        dupai = False

        WholeChartToolStripMenuItem.Enabled = True
        ActualSizeChartToolStripMenuItem.Enabled = False
        VScrollBar1.Visible = False
        HScrollBar1.Visible = False

        ' Generations and lines per sector come from the spinners; fsz and juice hold entries for
        ' generations up to 6.
        ng = CInt(NUDofGen.Value)
        nn = CInt(NUDofDLn.Value)

        tlb = KbTLB.Checked
        bdr = CInt(NUDBdrTh.Value)          'the border thickness

        ' Refresh paints ChtL at once, so with whu 7 the paint sets sechi, cenrad, fsz and juice
        ' before the size lines below read them.
        whu = 7
        ChtL.Refresh()
        ' Width is the outer radius plus the border, on both sides; height is half the width, plus
        ' the border, plus a 1/60 strip. Example: bdr 10, sechi 100, ng 6 and cenrad 150 give ix
        ' 1320 and iy 692.
        ix = (bdr + sechi * (ng - 1) + cenrad) * 2
        iy = (ix \ 2) + bdr + Int(ix \ 60)

        whu = 0
        ChtL.BackColor = Color.Black                                'background colour of Picturebox
        ChtL.SizeMode = PictureBoxSizeMode.Normal
        ' The control is grown to the whole chart because DrawToBitmap copies only the control's
        ' area.
        ChtL.Size = New Size(ix, iy)

        HScrollBar1.Dock = DockStyle.Bottom                         'ReSet for DisplayScrollBars
        VScrollBar1.Dock = DockStyle.Right
        VScrollBar1.Visible = False
        HScrollBar1.Visible = False



        ' Both statements run only when a bitmap exists; the image is detached before Dispose so
        ' the box does not paint a disposed bitmap.
        If cbm IsNot Nothing Then ChtL.Image = Nothing : cbm.Dispose() 'Release the previous drawing
        cbm = New Bitmap(ix, iy)                                    'Create Bitmap 


        ChtL.Image = cbm                                            'point Picturebox Image property to bitmap
        ' The drawing origin goes to the middle of the base line, half the width across and half
        ' the width down; iy leaves room below it for the border and the credit strip.
        xc = ix \ 2                                                 'reset xc yc hh for Handle scroll and sense 
        yc = ix \ 2
        hh = iy
        ctarg.X = 0                                                 'Settings for Bitmap
        ctarg.Y = 0
        ctarg.Width = ix
        ctarg.Height = iy

        whu = 2
        ' DrawToBitmap raises ChtL_Paint with whu 2, which paints the background, net, sector
        ' texts and corner labels into cbm.
        ChtL.DrawToBitmap(cbm, ctarg)

        whu = 0
        If ChtL.Image IsNot Nothing Then
            ChtL.Image = Nothing
        End If
        whu = 0
        ' Returns to the fixed view size showing the finished bitmap, then shows the bars and sets
        ' their ranges for it.
        ChtL.Size = New Size(px, py)
        ChtL.Image = cbm
        DisplayScrollBars()
        SetScrollBarValues()
        WholeChartToolStripMenuItem.Enabled = True
        ActualSizeChartToolStripMenuItem.Enabled = False



        Return True
L0:
        MsgBox("L499", MsgBoxStyle.OkOnly, "Error in set up")
    End Function
    Private Sub ChtL_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChtL.MouseHover
        Dim strTip As String
        strTip = "Click on Chart Area after" & vbNewLine & "Chart Settings have been" & vbNewLine & "changed in order to redraw."
        TT1.SetToolTip(sender, strTip)
    End Sub

    Private Sub ChtL_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ChtL.Paint
        'Control of Redraw on picturebox
        Dim bcold As System.Drawing.Brush
        Dim gr As System.Drawing.Graphics = e.Graphics
        ' The background brush comes from colour slot 5.
        bcold = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(255, ko(5, cselco(5), 0), ko(5, cselco(5), 1), ko(5, cselco(5), 2)))
        Select Case whu
            Case 0
            Case 2
                gr.FillRectangle(bcold, 0, 0, ix, iy)
                ' Antialiasing applies to the net and all text drawn in this paint.
                gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

                ' ConcenNet and Arwri draw around the translated origin; DiaT runs after the shift
                ' is undone because it places its labels in bitmap pixels.
                gr.TranslateTransform(xc, yc)
                ConcenNet(gr)
                Arwri(gr)
                gr.TranslateTransform(-xc, -yc)
                DiaT(gr)

            Case 7  'set up sector sizes for drawing. Used by Drin (new chart)
                DmGen1(gr)
                Dm2a6(gr)
        End Select
        ' Reset so that a later ordinary repaint neither redraws nor remeasures.
        whu = 0
        bcold.Dispose()
    End Sub
    Private Sub DmGen1(ByVal gg As System.Drawing.Graphics)
        'This routine evaluates the minimum circle radius for the Generation 1 subject circle
        'The size is based on the text lines of the subject.
        On Error GoTo L0
        ug1foud = CInt(NUDfosz1.Value)
        ug1txud = CInt(NUDtx1.Value)
        ug1diamadj = CInt(NUDell1.Value)

        ' Measured with whatever cfon holds now, so the font must already be at the chart size.
        usstrsz = gg.MeasureString("W", cfon) 'string size in pixels

        'Use most space filling character to calc usfohi heigth of line
        usfohi = usstrsz.Height

        'depth of each generation in pixels
        sechi = CInt(Int((nn + 1) * usfohi))

        Dim nwid As Single = 0
        onemx = fonemx
        GraBld(onemx)

        ' Subject size is the chart size plus NUDfosz1: 18 + 4 gives 22 px.
        g1fosz = usfosz + ug1foud       'actual font size in pixels
        Boc(False, g1fosz)
        Dim lnwi, i, gwht As Integer
        Dim g1si As SizeF = gg.MeasureString("GeHi", cfon) 'string size in pixels
        g1fohi = g1si.Height

        For i = 1 To onemx
            Dim wid As Single
            ' Empty lines are skipped, and bold lines are measured in bold, which widens them.
            If g1(1, i) = "" Then GoTo Zero
            If cbd(i) = True Then
                Boc(True, g1fosz)
            Else
                Boc(False, g1fosz)
            End If
            g1si = gg.MeasureString(g1(1, i), cfon) 'string size in pixels
            wid = g1si.Width

            If wid > nwid Then nwid = wid
Zero:
        Next

        Boc(False, usfosz)
        ' The widest line plus 20 percent plus NUDell1 gives the diameter needed for width; gwht
        ' is the height of the stack Arwri draws, (onemx + 2) lines.
        lnwi = Int((nwid * 1.2)) + ug1diamadj

        gwht = CSng((onemx + 2) * Int(g1fohi) + ug1diamadj)

        ' cenrad takes the larger need. Example: a widest line of 300 gives lnwi 360 and a half of
        ' 180, while onemx 5 at 25 px gives 175, so cenrad is 180; it is raised to sechi if
        ' smaller.
        If lnwi \ 2 > gwht Then
            cenrad = lnwi \ 2
        Else
            cenrad = gwht
        End If

        If cenrad < sechi Then cenrad = sechi
        Exit Sub
L0:
        MsgBox("L447", MsgBoxStyle.OkOnly, "Error during radius set up")
    End Sub
    Private Sub Dm2a6(ByVal gg As System.Drawing.Graphics)
        Dim aimg As Single
        Dim cng As Single
        Dim arcwid() As Double
        Dim ge As Integer
        Dim radia() As Single
        Dim wNam(4) As String
        Dim i2 As Integer
        Dim wsx As Single
        Dim i1, i3 As Integer
        Dim ltxt() As Integer
        Dim wtxg(4) As Single
        arcwid = New Double(4) {}
        Dim wNa() As String
        Dim dis(4) As Single
        radia = New Single(4) {}
        ltxt = New Integer(4) {}
        wNa = New String(80) {}
        Dim ang1 As Single
        Dim jam As Integer
        Dim strsz As SizeF
        Dim tsw(,) As Single
        Dim sbnam As Integer   'raise/lower text in ancestor sectors
        Dim wsiz(80) As Single
        On Error GoTo L0
        'On current screen find the ancestor sector circle arcs
        '------------------------------------------------------
        sbnam = CInt(NUDartxt.Value)
        ' NUDjuis sets how strongly character spacing is condensed in generations 4 to 6.
        jam = CInt(NUDjuis.Value)

        ' Every generation starts at the user's size, and the loop below can only lower it.
        fsz(2) = usfosz  'font sizes for each sector
        fsz(3) = usfosz
        fsz(4) = usfosz
        fsz(5) = usfosz
        fsz(6) = usfosz
        Dim lstl As Integer
        For ge = 2 To ng
            Select Case ge
                Case 1, 2, 3
                    juice(ge) = 1
                Case 4
                    ' Older generations condense more for the same setting: NUDjuis 3 gives 0.9,
                    ' 0.85 and 0.8 for generations 4, 5 and 6.
                    juice(4) = 1 - jam / 30
                Case 5
                    juice(5) = 1 - jam / 20
                Case 6
                    juice(6) = 1 - jam / 15
                Case Else
                    juice(ge) = 1
            End Select


            cng = CSng(180 / 2 ^ (ge - 1))
            ' This holds up to 32 sectors by 4 lines, which is the count for generation 6. It is
            ' made anew for each generation, so no size found in an earlier one is read here.
            tsw = New Single(32, 4) {}
            For i3 = 1 To 2 ^ (ge - 1)
                ang1 = CSng((i3 - 1) / 2 ^ (ge - 1) * 180)

                Select Case ge
                    Case 2
                        wNam(1) = g2(i3, 1)
                        wNam(2) = g2(i3, 2)
                        wNam(3) = g2(i3, 3)
                        wNam(4) = g2(i3, 4)
                    Case 3
                        wNam(1) = g3(i3, 1)
                        wNam(2) = g3(i3, 2)
                        wNam(3) = g3(i3, 3)
                        wNam(4) = g3(i3, 4)
                    Case 4
                        wNam(1) = g4(i3, 1)
                        wNam(2) = g4(i3, 2)
                        wNam(3) = g4(i3, 3)
                        wNam(4) = g4(i3, 4)
                    Case 5
                        wNam(1) = g5(i3, 1)
                        wNam(2) = g5(i3, 2)
                        wNam(3) = g5(i3, 3)
                        wNam(4) = g5(i3, 4)
                    Case 6
                        wNam(1) = g6(i3, 1)
                        wNam(2) = g6(i3, 2)
                        wNam(3) = g6(i3, 3)
                        wNam(4) = g6(i3, 4)
                End Select

                For lstl = nn To 1 Step -1
                    ' Same search for the last filled line as in Arwri, so the line radii here
                    ' match the drawing pass.
                    If wNam(lstl) = "" Then GoTo L1
                    aimg = CSng((nn - lstl) / 2)
                    Exit For
L1:
                Next

                For i1 = 1 To nn
                    ' Same radius formula as Arwri uses, so the fit test measures the arc the text
                    ' will be drawn on.
                    dis(i1) = (ge - 2 + (nn + 1 - aimg - i1) / (nn + 1)) * sechi + cenrad  'lower edge of names
                    radia(i1) = CSng(pi * dis(i1) * 2)
                    arcwid(i1) = radia(i1) * cng / 360
                    ltxt(i1) = Len(Trim(wNam(i1)))

                    If ltxt(i1) <> 0 Then
                        If i1 = 1 And tlb Then
                            Boc(True, fsz(ge))
                        Else
                            Boc(False, fsz(ge))
                        End If

                        'Set up the wsiz array
                        For i2 = 1 To ltxt(i1)
                            wNa(i2) = Mid(wNam(i1), i2, 1)
                            strsz = gg.MeasureString(wNa(i2), cfon) 'string size in pixels
                            If i2 = 1 Then wsx = strsz.Height / 2
                            wsiz(i2) = strsz.Width  'width in pixels of character
                        Next

                        'evaluate wtxg width in pixels of the line
                        wtxg(i1) = 0
                        For i2 = 1 To ltxt(i1)
                            wtxg(i1) = wtxg(i1) + wsiz(i2)
                        Next
                        ' juice is applied to the whole line total here, where Arwri applies it
                        ' per character.
                        wtxg(i1) = wtxg(i1) * juice(ge)
                        'font size needed to fit the sector
                        If wtxg(i1) * 1.05 > arcwid(i1) Then
                            tsw(i3, i1) = CSng((usfosz * (arcwid(i1) / (wtxg(i1) * 1.05))))
                        End If
                    End If
                    ' Back to regular weight so the next line is measured from the same starting
                    ' style.
                    Boc(False, fsz(ge))
                Next
            Next
            'find lowest font for text at each sector radius
            For i3 = 1 To 2 ^ (ge - 1)
                For i1 = 1 To nn
                    ' Zeros (lines that already fit) and sizes under 2 are ignored; the smallest
                    ' remaining size becomes the font for the whole generation, so every sector of
                    ' a ring shares one size.
                    If tsw(i3, i1) >= 2 Then
                        If tsw(i3, i1) < fsz(ge) Then fsz(ge) = tsw(i3, i1)
                    End If

                Next i1
            Next i3
        Next ge
        '-----------------------------------------------------
        Exit Sub
L0:
        MsgBox("L442", MsgBoxStyle.OkOnly, "Error during sector checks")
    End Sub
    Private Sub Boc(ByVal wha As Boolean, ByVal sizz As Single)
        'Used to set the chart font style and size
        On Error GoTo L0
        Dim fsty As FontStyle
        If wha = True Then
            fsty = FontStyle.Bold
        Else
            fsty = FontStyle.Regular
        End If
        ' A new font in the current fonfam replaces cfon; every caller relies on this just before
        ' MeasureString or DrawString.
        cfon = New System.Drawing.Font(fonfam, sizz, fsty, GraphicsUnit.Pixel)
        Exit Sub
L0:
        MsgBox("L263", MsgBoxStyle.OkOnly, "Error determining font style")
    End Sub
    Private Sub Cvyp()
        'CLOSE DOWN FACILITIES of Draw to bitmaps and Picturebox 
        whu = 0
        ' Drops the bitmap reference and returns the box to view size, with all chart menus
        ' disabled.
        cbm = Nothing
        If ChtL.Image IsNot Nothing Then
            ChtL.Image = Nothing
        End If
        ChtL.Size = New Size(px, py)

        ChtL.BackColor = Color.White
        WholeChartToolStripMenuItem.Enabled = False
        ActualSizeChartToolStripMenuItem.Enabled = False
        ChartDimensionsToolStripMenuItem.Enabled = False
    End Sub
    Private Sub GraBld(ByVal max1 As Integer)
        'DEPENDS UPON CHECK BOX SETTINGS
        'AS ONLY FIRST MAXONE ARRAY ELEMENTS UTILISED
        Dim i As Integer

        ' cbd(i) takes the state of box Ck i for each i up to max1, and higher entries keep their
        ' earlier values.
        For i = 1 To max1
            Select Case i
                Case 1
                    cbd(1) = Ck01.Checked
                Case 2
                    cbd(2) = Ck02.Checked
                Case 3
                    cbd(3) = Ck03.Checked
                Case 4
                    cbd(4) = Ck04.Checked
                Case 5
                    cbd(5) = Ck05.Checked
                Case 6
                    cbd(6) = Ck06.Checked
                Case 7
                    cbd(7) = Ck07.Checked
                Case 8
                    cbd(8) = Ck08.Checked
                Case 9
                    cbd(9) = Ck09.Checked
                Case 10
                    cbd(10) = Ck10.Checked
                Case 11
                    cbd(11) = Ck11.Checked
                Case 12
                    cbd(12) = Ck12.Checked
            End Select
        Next
    End Sub
    Private Sub WholeChartToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WholeChartToolStripMenuItem.Click
        whu = 0
        HScrollBar1.Visible = False
        VScrollBar1.Visible = False
        ' Zoom fits the whole bitmap inside the fixed view box while keeping its proportions, so
        ' the bars are not needed.
        ChtL.SizeMode = PictureBoxSizeMode.Zoom
        ChtL.BackColor = Color.Black
        ChtL.Image = cbm
        ActualSizeChartToolStripMenuItem.Enabled = True
        WholeChartToolStripMenuItem.Enabled = False
    End Sub
    Private Sub ActualSizeChartToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActualSizeChartToolStripMenuItem.Click
        whu = 0
        ChtL.SizeMode = PictureBoxSizeMode.Normal
        ' Normal mode shows the bitmap at one pixel per pixel from the top left, so the bars
        ' return for moving around it.
        ChtL.Size = New Size(px, py)
        ChtL.Image = cbm

        DisplayScrollBars()
        SetScrollBarValues()

        ActualSizeChartToolStripMenuItem.Enabled = False
        WholeChartToolStripMenuItem.Enabled = True
    End Sub
    Private Sub ChartDimensionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartDimensionsToolStripMenuItem.Click
        ' Reports the bitmap size set by the last Drin.
        MsgBox("Width " & Format(ix, "#####0") & ", Height " & Format(iy, "#####0"), MsgBoxStyle.OKOnly, "Chart Dimensions in pixels")
    End Sub

    Private Sub PictureBoxes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB0.MouseUp, PB1.MouseUp, PB2.MouseUp, PB3.MouseUp, PB4.MouseUp, PB5.MouseUp
        'the colour pictureboxes are reloaded with the colour selected by the mouse up e location
        'each colour picturebox holds 6 colour squares
        Dim cont As Integer
        Dim co As Integer
        Dim oPB As Object = PB0
        On Error GoTo L0
        ' The third character of the box's name gives its colour slot, so PB3 gives 3.
        cont = CInt(Val(Mid(sender.name.ToString(), 3, 1)))
        ' Squares are 15 px wide on a 17 px pitch starting at x 3; clicks in the 2 px gaps or past
        ' the sixth square are ignored. Example: x 40 falls in 37 to 51, which is square 2.
        Select Case e.Location.X
            Case 3 To 17
                co = 0
            Case 20 To 34
                co = 1
            Case 37 To 51
                co = 2
            Case 54 To 68
                co = 3
            Case 71 To 85
                co = 4
            Case 88 To 102
                co = 5
            Case Else
                Exit Sub
        End Select

        ' A square past mxco for this slot, or the one already chosen, only beeps.
        If co > mxco(cont) Then Beep() : Exit Sub
        If co = cselco(cont) Then Beep() : Exit Sub

        cselco(cont) = co

        Select Case cont
            Case 0
                oPB = PB0
            Case 1
                oPB = PB1
            Case 2
                oPB = PB2
            Case 3
                oPB = PB3
            Case 4
                oPB = PB4
            Case 5
                oPB = PB5
        End Select

        ' Reassigning the image repaints the box, and its Paint handler then rings the new square.
        oPB.Image = cobm(cont)
        Exit Sub
L0:
        MsgBox("L437", MsgBoxStyle.OkOnly, "Error - selected colour not utilised")
    End Sub
    Private Sub PB0_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB0.Paint
        Dim gf As System.Drawing.Graphics
        gf = e.Graphics
        On Error GoTo L0
        ' Each colour box's paint rings its selected square; the six handlers differ only in slot
        ' number.
        Rcing(gf, 0)
        Exit Sub
L0:
        MsgBox("L720", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    Private Sub PB1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB1.Paint
        Dim gf As System.Drawing.Graphics
        gf = e.Graphics
        On Error GoTo L0
        Rcing(gf, 1)

        Exit Sub
L0:
        MsgBox("L721", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    Private Sub PB2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB2.Paint
        Dim gf As System.Drawing.Graphics
        gf = e.Graphics
        On Error GoTo L0
        Rcing(gf, 2)
        Exit Sub
L0:
        MsgBox("L722", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    Private Sub PB3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB3.Paint
        Dim gf As System.Drawing.Graphics
        gf = e.Graphics
        On Error GoTo L0
        Rcing(gf, 3)

        Exit Sub
L0:
        MsgBox("L723", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    Private Sub PB4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB4.Paint
        Dim gf As System.Drawing.Graphics
        gf = e.Graphics

        On Error GoTo L0
        Rcing(gf, 4)
        Exit Sub
L0:
        MsgBox("L724", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    Private Sub PB5_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB5.Paint
        Dim gf As System.Drawing.Graphics
        gf = e.Graphics
        On Error GoTo L0
        Rcing(gf, 5)
        Exit Sub
L0:
        MsgBox("L725", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub
    Private Sub Rcing(ByVal gj As System.Drawing.Graphics, ByVal ki As Integer)
        On Error GoTo L0
        Dim dwid As Integer
        ' Square co starts at 3 + 17 * co, and three nested outlines (black, white, black) frame
        ' it from 3 px outside. Example: co 2 gives 37, so the outer frame starts at x 34 and is
        ' 20 px wide.
        dwid = 3 + cselco(ki) * 17
        gj.DrawRectangle(System.Drawing.Pens.Black, dwid - 3, 0, 20, 20)
        gj.DrawRectangle(System.Drawing.Pens.White, dwid - 2, 1, 18, 18)
        gj.DrawRectangle(System.Drawing.Pens.Black, dwid - 1, 2, 16, 16)
        Exit Sub
L0:
        MsgBox("L939 - Drawing of Colour Selector Square unsuccessful", MsgBoxStyle.OKOnly, "Repaint")
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim a As String
        a = "This page enables a Semicircle Ancestor Chart to be drawn." & vbCrLf
        a = a & "When an acceptable chart has been drawn " & vbCrLf & "it may be saved to a compressed bitmap file (.png)" & vbCrLf
        MsgBox(a, MsgBoxStyle.OKOnly, "About Semicircle Ancestor Chart")
    End Sub

    Private Sub FontChartSizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontChartSizeToolStripMenuItem.Click
        Dim w As String

        w = "The size of the chart in pixels is controlled by the Font Size" & vbCrLf & "selected by the user."
        w = w & vbCrLf & vbCrLf & "The default font size is 18 pt which gives a satisfactory print"
        w = w & vbCrLf & "resolution for a chart that is to be inserted into an A4 page"
        w = w & vbCrLf & "document, but note that in this style of Chart the sector space"
        w = w & vbCrLf & "for the 6th oldest generation is very narrow."
        w = w & vbCrLf & vbCrLf & "If higher resolution is required then increase font size up to"
        w = w & vbCrLf & "48 pt."
        w = w & vbCrLf & vbCrLf & "The user selected font size is used in the 2nd oldest generation"
        w = w & vbCrLf & "ancestor sectors (the parents of the subject). Depending on the"
        w = w & vbCrLf & "amount of text in the 'older' generations the font size reduces"
        w = w & vbCrLf & "by an appropriate amount to fit the space available."
        w = w & vbCrLf & "The user selected font size is also used in the subject "
        w = w & vbCrLf & "(youngest generation) semicircle. However, the user is provided"
        w = w & vbCrLf & "with the opportunity to adjust this size in order to respond"
        w = w & vbCrLf & "to the specific text layout."
        w = w & vbCrLf & vbCrLf & bcauz

        MsgBox(w, MsgBoxStyle.OKOnly, "Font/Chart size")
    End Sub

    Private Sub SaveDisplayedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDisplayedToolStripMenuItem.Click
        ' Opens in the folder held in slpng.
        SaveFileDialog1.InitialDirectory = slpng
        SaveFileDialog1.Filter = "Compressed Bitmap Files|*.png"
        SaveFileDialog1.Title = "Save Chart to a Graphics File"
        SaveFileDialog1.FileName = "*.png"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim strfile As String = SaveFileDialog1.FileName
        Try
            ' cbm is Nothing before the first chart is drawn and after Cvyp, so nothing is written
            ' then.
            If cbm IsNot Nothing Then
                cbm.Save(strfile)
                Dim Directory As String = System.IO.Path.GetDirectoryName(strfile)

                ' Saving to another existing folder makes that folder slpng and passes it, with a
                ' trailing backslash, to Module1.Diwri; the same folder leaves both unchanged.
                If Directory = slpng Then

                ElseIf System.IO.Directory.Exists(Directory) Then
                    slpng = Directory
                    Module1.Diwri("PNG", slpng & "\")

                End If
                MsgBox("Displayed Chart has been saved to:" & vbCrLf & vbCrLf & strfile, MsgBoxStyle.OKOnly, "Save Request Successful")
            Else
                Beep()
                MsgBox("Displayed Chart has NOT been saved." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Bitmap not formed, so nothing to save." & vbCrLf & "XXX < " & strfile & " > XXX", MsgBoxStyle.OKOnly, "FAILURE of Save Request")
            End If
        Catch ex As Exception
            ' Any failure while saving or updating the folder shows the same general message.
            MsgBox("TRY Exception", MsgBoxStyle.OKOnly, "Save Request")
        End Try

    End Sub
End Class
