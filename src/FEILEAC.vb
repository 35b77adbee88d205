Public Class FEILEAC

    Dim xg1 As Integer
    Dim yg1 As Integer
    ''' <summary>
    ''' Index 0 is unused. Members 1 to 2^(g − 1) hold each generation's left edges (xg) and tops
    ''' (yg).
    ''' </summary>
    Dim xg2(2) As Integer
    Dim yg2(2) As Integer
    Dim xg3(4) As Integer
    Dim yg3(4) As Integer
    Dim xg4(8) As Integer
    Dim yg4(8) As Integer
    Dim xg5(16) As Integer
    Dim yg5(16) As Integer
    Dim xg6(32) As Integer
    Dim yg6(32) As Integer

    Dim mog As Drawing.Graphics = Me.CreateGraphics
    Dim pn As Drawing.Pen
    Dim bm As Drawing.Bitmap
    Dim ng As Integer
    Dim nn As Integer
    Dim bdr As Integer  '  thickness of border around chart
    Dim ix As Integer  ' horizontal dimension of chart in pixels
    Dim iy As Integer  ' vertical dimension of chart in pixels
    Dim ax As Integer
    Dim ay As Integer
    Dim gax As Integer
    Dim sqgax As Integer
    Dim pgay As Integer
    ''' <summary>
    ''' px × py is ChtA's on-screen size, the same as in the designer.
    ''' </summary>
    Dim px As Integer = 992
    Dim py As Integer = 439
    Dim kb As Boolean ' bold text lines or not
    Dim nfx As Integer
    Dim nfy As Integer
    Dim cix As Integer
    Dim ciy As Integer
    Dim wmx As Single
    Dim hmx As Single
    Dim bbd(12) As Boolean  ' flags for bold drawing
    Dim bselco(5) As Integer  ' members in bselco array  0 1 2 3 4 5 where
    ' 0 = subject number
    ' 1 = ancestor rectangle outline
    ' 2 = text and parent lines
    ' 3 = males rectangles
    ' 4 = females rectangles
    ' 5 = chart background
    Dim picpafi As String
    Dim targ As Rectangle
    Dim kawlcntr As Integer = 0
    Dim whu As Integer
    Dim bfonfam As FontFamily = System.Drawing.FontFamily.GenericSansSerif
    Dim bfon As Font = New Font(bfonfam, 12, FontStyle.Regular, GraphicsUnit.Pixel)
    Dim tiplibo As Boolean  ' store tops of lines bold flag
    Dim shupl As Boolean  ' store setting of sho parent lines flag
    ''' <summary>
    ''' 0 to 5 from NUDsqz. sqgax = sqzz × ax \ 10.
    ''' </summary>
    Dim sqzz As Integer  ' x-axis squeeze factor percentage
    Dim dupai As Boolean  ' set if page has been set up
    Dim mnums As String  ' used in generating chart details

    Private Sub FEILEAC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' dupai is set only at the end of Form_Load and cleared by BFini, so the chart is drawn
        ' automatically on the first activation only. Later redraws come from clicking ChtA.
        If dupai Then
            BFini()
        End If

    End Sub

    Private Sub DisplayScrollBars()

        whu = 0

        ' Apply our logic to each axis's ScrollBar
        ' X Axis
        If ChtA.Width >= ChtA.Image.Width Then
            HScrollBar1.Visible = False
        Else
            HScrollBar1.Visible = True
        End If

        ' Y Axis
        If ChtA.Height >= ChtA.Image.Height Then
            VScrollBar1.Visible = False
        Else
            VScrollBar1.Visible = True
        End If

    End Sub

    Private Sub HandleScroll(ByVal sender As System.Object, ByVal se As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll, HScrollBar1.Scroll

        ' Use the Graphics class to paint to the PictureBox
        Dim mog As Graphics = ChtA.CreateGraphics

        whu = 0
        ' Value changes only after this event, so the bar being moved takes its new value now.
        If sender Is HScrollBar1 Then HScrollBar1.Value = se.NewValue Else VScrollBar1.Value = se.NewValue

        ' Note that while the location of the ScrollBar controls need 
        ' to consider the addition of the opposite scrollbar control...
        ' we don't need to add the opposite scrollbar size to the 
        ' Source Rectangle offest.

        ' Redraw a portion of the original image to the picturebox
        ' through the new Graphics handle using AutoScroll offsets
        ' Autoscroll works by moving the origin of the graphics handle
        ' X Scrolls to the left (negative X)
        ' Y Scrolls upward (negative Y)
        mog.DrawImage(ChtA.Image, _
           New Rectangle(0, 0, ChtA.Right - VScrollBar1.Width, ChtA.Bottom - HScrollBar1.Height), _
           New Rectangle(HScrollBar1.Value, VScrollBar1.Value, ChtA.Right - VScrollBar1.Width, ChtA.Bottom - HScrollBar1.Height), _
            GraphicsUnit.Pixel)
        mog.Dispose()

        ' Hook Graphic/PaintChart event
        whu = 6
        ChtA.Update()

    End Sub

    Private Sub SetScrollBarValues()

        whu = 0
        ' ScrollBar Minimums always start at zero
        VScrollBar1.Minimum = 0
        HScrollBar1.Minimum = 0

        ' X Maximum
        If ChtA.Image.Size.Width - ChtA.ClientSize.Width > 0 Then
            ' Maximum is changed only when the image is wider than the view. Otherwise it keeps
            ' its previous value.
            HScrollBar1.Maximum = ChtA.Image.Size.Width - ChtA.ClientSize.Width
        End If

        If VScrollBar1.Visible Then
            ' Add the width of the opposite scrollbar 
            ' (the height of this vertical bar) to the maximum
            ' before dividing for the Largechange value
            HScrollBar1.Maximum += VScrollBar1.Width
        End If

        ' Example: image 1790 wide, client 992 and bar 14 give Maximum 812, LargeChange 81 and
        ' SmallChange 41. Maximum then becomes 893, so Value can reach 893 − 81 + 1 = 813.
        HScrollBar1.LargeChange = CInt(HScrollBar1.Maximum / 10)
        HScrollBar1.SmallChange = CInt(HScrollBar1.Maximum / 20)
        ' Adjust the Maximum so that Scroll.Value can reach Scroll.Maximum
        HScrollBar1.Maximum += HScrollBar1.LargeChange

        ' Y Maximum
        If ChtA.Image.Size.Height - ChtA.ClientSize.Height > 0 Then
            VScrollBar1.Maximum = ChtA.Image.Size.Height - ChtA.ClientSize.Height
        End If

        If HScrollBar1.Visible Then
            ' Add the width of the opposite scrollbar 
            ' (the height of this horizontal bar) to the maximum
            ' before dividing for the Largechange value
            VScrollBar1.Maximum += HScrollBar1.Height
        End If

        VScrollBar1.LargeChange = CInt(VScrollBar1.Maximum / 10)
        VScrollBar1.SmallChange = CInt(VScrollBar1.Maximum / 20)
        ' Adjust the Maximum so that Scroll.Value can reach Scroll.Maximum
        VScrollBar1.Maximum += VScrollBar1.LargeChange

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("This page enables a Rectangle Ancestor Chart to be drawn." & vbNewLine & _
               "The layout is similar to the Data Page." & vbNewLine & _
               "When an acceptable chart has been drawn " & vbNewLine & _
               "it may be saved to a compressed bitmap file (.png)" & vbNewLine, _
                MsgBoxStyle.OkOnly, "About Rectangle Ancestor Chart")
    End Sub

    Private Sub OpenTXTFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' loads new image for chart size determination

        OpenFileDialog1.InitialDirectory = "C:\IMG\AER\"
        OpenFileDialog1.Filter = "picture files (*.jpg)|*.jpg|All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = False

        'files are picked and loaded from this point
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        picpafi = OpenFileDialog1.FileName

        whu = 0
        ChtA.ImageLocation = picpafi
        ChtA.Load()

    End Sub

    ''' <summary>
    ''' Builds the chart: measures text, sizes and places every box, draws into bm at full size,
    ''' then shows bm in ChtA with scroll bars. Returns False after a message if any step raises an
    ''' error.
    ''' </summary>
    Private Function BFini() As Boolean
        On Error GoTo L0   ' jump if error occurs
        dupai = False   ' signal that page is being set up
        WholeChartToolStripMenuItem.Enabled = True  ' switch sceen chart viewing options
        ActualSizeChartToolStripMenuItem.Enabled = False
        VScrollBar1.Visible = False   ' hide scroll bars initially
        HScrollBar1.Visible = False

        ng = CInt(NUDofGen.Value)  ' number of generation for display
        nn = CInt(NUDofDLn.Value)  ' number of name lines in ancestor rectangles
        bdr = CInt(NUDBdrTh.Value)  ' thickness of border around chart
        kb = KbTLB.Checked  ' whether to print tops of lines in bold
        shupl = KbShoPL.Checked
        sqzz = CInt(NUDsqz.Value) ' real division of x-axis squeezing factor percentage

        ' Fia needs nn and kb from above. Its ax and ay feed every size below, so it must run
        ' first.
        Fia() ' measure strings to in order to rectangle sizes

        ' ng is 4 to 6 from NUDofGen. For ng = 6 there are 11 columns across and 16 rectangles in
        ' the outer column on each side.
        nfx = ng * 2 - 1 ' number of rectangles across
        nfy = 2 ^ (ng - 2) ' final number of rectangles up

        gax = 10 ' horizontal gap between rectangles

        ' make gap between rectangles greater to allow space for bold top lines
        If bfon.Size > 15 Then gax = 16

        ' \ binds looser than *, so this is (sqzz × ax) \ 10. sqzz is 0 to 5, so sqgax runs from 0
        ' to half a rectangle width. Example: sqzz 2 and ax 150 give 30.
        sqgax = sqzz * ax \ 10 ' squeeze gap

        ' Each generation beyond the third is pulled in by one more sqgax per side, so the width
        ' loses sqgax × (ng − 3) on each side. This must match the largest shift used in FiTL.
        ' Example: bdr 20, ng 6, ax 150, gax 10 and sqgax 0 give 40 + 1650 + 100 = 1790. With
        ' sqgax 30 it drops by 180 to 1610.
        ix = bdr * 2 + nfx * ax + (nfx - 1) * gax - sqgax * (ng - 3) * 2 ' dimension of chart in pixels

        ' assign vertical spacing between rectangles
        Select Case ng
            Case 3
                pgay = 24  ' space between one upper and one lower rectangle in a three generation chart
                ' if font size is large increase size
                If bfon.Size > 15 Then pgay = 28
                iy = nfy * ay + pgay + bdr * 2  ' vertical page dimension
            Case 4
                pgay = 16
                If bfon.Size > 15 Then pgay = 20
                iy = nfy * ay + 2 * pgay + 1 * (pgay + 10) + bdr * 2  ' add 10 pixels for narrower intervals
            Case 5
                pgay = 12
                If bfon.Size > 15 Then pgay = 16
                iy = nfy * ay + 4 * pgay + 3 * (pgay + 10) + bdr * 2  ' add 10 pixels for narrower intervals
            Case 6
                pgay = 10
                If bfon.Size > 15 Then pgay = 14
                ' The outer column on each side holds 8 pairs, with pgay inside each pair and pgay
                ' + 10 between pairs. Example: ay 66, pgay 10 and bdr 20 give 1056 + 80 + 140 + 40
                ' = 1316.
                iy = nfy * ay + 8 * pgay + 7 * (pgay + 10) + bdr * 2  ' add 10 pixels for narrower intervals
        End Select

        cix = ix \ 2  ' centre of chart x
        ciy = iy \ 2  ' centre of chart y

        ' FiTL needs cix, ax, gax and sqgax. Fi3y to Fi6y need iy, ciy, ay, pgay and bdr. Both
        ' therefore run only after the sizes above.
        FiTL()   ' calculate xg and yg values for generation1
        Select Case ng
            Case 3
                Fi3y()   ' assign values for yg3 members 1,2,3,4
            Case 4
                Fi4y()   ' calculate yg4 values
            Case 5
                Fi5y()   ' calculate yg5 values
            Case 6
                Fi6y()   ' calculate yg6 values
        End Select

        targ.X = 0
        targ.Y = 0
        targ.Width = ix
        targ.Height = iy

        whu = 0
        ChtA.SizeMode = PictureBoxSizeMode.Normal
        ' The full chart size must be set before whu = 4 so that the bitmap creation and the
        ' capture below both work at ix × iy.
        ChtA.Size = New Size(ix, iy)
        If bm IsNot Nothing Then ChtA.Image = Nothing : bm.Dispose() ' release the previous chart
        whu = 4 ' set picturebox to create bitmap 
        ' Refresh paints at once, so bm exists by the next line. Its resolution comes from the
        ' paint Graphics.
        ChtA.Refresh()
        ' Case 1 exits, so any paint caused by assigning Image draws nothing.
        whu = 1
        ChtA.Image = bm

        HScrollBar1.Dock = DockStyle.Bottom
        VScrollBar1.Dock = DockStyle.Right

        whu = 0 ' set picturebox to do nothing

        ChtA.BackColor = Color.Black

        whu = 2 ' set picturebox to draw everything on ChtA.Paint
        '  the following statement triggers  picturebox event to draw the page
        ChtA.DrawToBitmap(bm, targ)

        whu = 0

        If ChtA.Image IsNot Nothing Then ChtA.Image = Nothing
        whu = 0
        ' Back to the on-screen size. bm keeps the full ix × iy chart and the scroll bars move
        ' over it.
        ChtA.Size = New Size(px, py)
        ChtA.Image = bm

        DisplayScrollBars()

        SetScrollBarValues()

        NdDrM()

        Return True
L0:
        MsgBox("F269" & vbNewLine & actpafi, MsgBoxStyle.OkOnly, "Failure of Graphics Memory Set Up")
        Return (False)
    End Function

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Location = New Size(12, 5)

        ' The bars are parented to ChtA so that the Dock settings in BFini place them along ChtA's
        ' own edges.
        HScrollBar1.Parent = ChtA
        HScrollBar1.Visible = False
        VScrollBar1.Parent = ChtA
        VScrollBar1.Visible = False

        TbActFon.Font = bfon
        TbActFon.Text = bfonfam.Name
        TbFonSty.Text = bfon.Style.ToString
        TbSizPix.Text = CStr(bfon.Size)

        Dim ktr As Integer
        For ktr = 1 To 12
            ' Checkboxes for lines beyond fonemx are disabled.
            Dim bld As Boolean = ktr <= fonemx  ' local variable for button enabling
            Select Case ktr
                Case 1
                    Ck01.Enabled = bld
                Case 2
                    Ck02.Enabled = bld
                Case 3
                    Ck03.Enabled = bld
                Case 4
                    Ck04.Enabled = bld
                Case 5
                    Ck05.Enabled = bld
                Case 6
                    Ck06.Enabled = bld
                Case 7
                    Ck07.Enabled = bld
                Case 8
                    Ck08.Enabled = bld
                Case 9
                    Ck09.Enabled = bld
                Case 10
                    Ck10.Enabled = bld
                Case 11
                    Ck11.Enabled = bld
                Case 12
                    Ck12.Enabled = bld
            End Select
        Next ktr

        ' set colour selector images 
        Dim ktr2 As Integer
        Dim tary As Object = PB0
        For ktr2 = 0 To 5
            Select Case ktr2
                Case 0
                    tary = PB0
                Case 1
                    tary = PB1
                Case 2
                    tary = PB2
                Case 3
                    tary = PB3
                Case 4
                    tary = PB4
                Case 5
                    tary = PB5
            End Select


            tary.Image = cobm(ktr2)
        Next ktr2

        dupai = True   ' page has now been set up

    End Sub

    Private Sub SaveDisplayedGraphTobmpFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDisplayedGraphTobmpFileToolStripMenuItem.Click
        ' requires bitmap to be set up so must only be able to run once chart created

        ' saves chart to a compressed bitmap file (.png)

        Dim save As String
        Dim slp2 As String


        SaveFileDialog1.InitialDirectory = slpng
        SaveFileDialog1.Filter = "Compressed Bitmap Files|*.png"
        SaveFileDialog1.Title = "Save Chart to a Graphics File"
        SaveFileDialog1.FileName = "*.png"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub ' select a file to save chart to

        save = SaveFileDialog1.FileName

        Try
            ' bm is Nothing until BFini has drawn a chart, and again after Bvyp.
            If bm IsNot Nothing Then
                ' save as PNG bitmap
                bm.Save(save)

                ' The folder remembered is that of the file just saved to. slpng and Diwri are
                ' updated only when that folder differs and exists.
                slp2 = System.IO.Path.GetDirectoryName(save) ' get path of saved file without filename

                If slp2 = slpng Then
                    ' do not copy to registry or list back again to listbox2
                Else
                    If IO.Directory.Exists(slp2) Then
                        slpng = slp2 ' set global variable same as local
                        Diwri("PNG", slpng & "\")
                    End If
                End If

                MsgBox("Displayed Chart has been saved to:" & vbNewLine & vbNewLine & save, _
                   MsgBoxStyle.OkOnly, "Save Request Successful")
            Else
                Beep()
                MsgBox("Displayed Chart has NOT been saved." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & _
               vbNewLine & vbNewLine & vbNewLine & _
                       "Bitmap not formed, so nothing to save." & vbNewLine & _
                       "XXX < " & save & " > XXX", _
                      MsgBoxStyle.OkOnly, "FAILURE of Save Request")

            End If

        Catch ex As Exception
            MsgBox("TRY Exception", MsgBoxStyle.OkOnly, "Save Request")
        End Try

    End Sub

    Private Sub ChtA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChtA.Click

        BFini()

    End Sub

    Private Sub ChtA_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ChtA.Paint

        Dim gt As Graphics = e.Graphics
        ' ko(5, slot, 0 to 2) supply the red, green and blue of the background.
        Dim bru As Brush = New SolidBrush(Color.FromArgb(255, ko(5, bselco(5), 0), ko(5, bselco(5), 1), ko(5, bselco(5), 2)))

        ' whu decides what this paint does. It is reset to 0 at the end, so each mode acts on one
        ' paint only. BFini and Fia set it just before Refresh or DrawToBitmap, which paint at
        ' once: 5 runs Meas, 4 creates bm, 2 draws the chart. 0 and 1 leave ChtA as it is.
        Select Case whu
            Case 0
                ' chart is drawn once only, do not want more than one page drawn
                Exit Sub
            Case 1
                ' picturebox contains bitmap containing a version of chart page
                Exit Sub
            Case 2   ' flag set by BFini, but then is changed here
                ' draw entire page in picturebox

                gt.FillRectangle(bru, 0, 0, ix, iy) ' fill background with background colour

                gt.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                gt.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

                If shupl Then Parli(gt)

                Franc(gt) ' draw rectangles

                TetSD(gt)   ' write details of page

            Case 3

            Case 4
                ' create standard size bitmap
                bm = New Bitmap(ix, iy, gt)
            Case 5
                ' calculate max stringsize in this pane first

                Meas(gt)  ' measure string sizes

            Case 6
                gt.DrawImage(bm, targ)

            Case 7
                gt.Clear(Color.AliceBlue)
                gt.Dispose()
        End Select

        whu = 0 'reset flag to show picture static once chart is completed


    End Sub

    ''' <summary>
    ''' Draws the subject ellipse and generations 2 to ng into gf, using hmx, ax, ay and the xg/yg
    ''' tables set by BFini.
    ''' </summary>
    Private Function Franc(ByVal gf As Graphics) As Boolean
        ' get level generations and draw rectangles
        '1st gen

        Dim eslie As Integer  ' x value for drawing string
        Dim aslie As Integer  ' y value for drawing string
        Dim aname(4) As String ' lines of text for calculation
        Dim finji As Integer ' return interval
        Dim bru As Brush = Brushes.White
        Dim frow As Integer ' first row to print
        Dim fwb As Brush ' male rectangles background brush
        Dim mbb As Brush  ' female rectangles background brush
        Dim ffb As Brush  ' subject ellipse background brush
        Dim ptb As Brush  ' pen line colour brush
        Dim pn As Pen
        Dim vdba As Brush  ' text drawing brush
        Dim wj As Single  ' variable to store actual truncated string width
        Dim yofs As Single ' vertical offset of text when fewer lines are filled
        Dim xofs As Integer ' horizontal offset of text in rectangle
        Dim tyo As Single ' vertical position of text line within rectangle
        Dim elh As Integer ' ellipse height
        Dim ktr, ktr2, ktr3, ktr4 As Integer
        fwb = New SolidBrush(Color.FromArgb(255, ko(3, bselco(3), 0), ko(3, bselco(3), 1), ko(3, bselco(3), 2)))
        mbb = New SolidBrush(Color.FromArgb(255, ko(4, bselco(4), 0), ko(4, bselco(4), 1), ko(4, bselco(4), 2)))
        ffb = New SolidBrush(Color.FromArgb(255, ko(0, bselco(0), 0), ko(0, bselco(0), 1), ko(0, bselco(0), 2)))
        ptb = New SolidBrush(Color.FromArgb(255, ko(1, bselco(1), 0), ko(1, bselco(1), 1), ko(1, bselco(1), 2)))
        pn = New Pen(ptb)
        vdba = New SolidBrush(Color.FromArgb(255, ko(2, bselco(2), 0), ko(2, bselco(2), 1), ko(2, bselco(2), 2))) ' brush used in drawing text

        On Error GoTo L0
        Dim ko1 As Integer = CInt(NUDfosz1.Value)  ' amount to decrease font between generations
        Dim ko2 As Integer = CInt(NUDtx1.Value)   ' amount to raise text in all rectangles
        Dim ap As Integer = CInt(NUDell1.Value)   ' amount to increase or decrease height of ellipse
        Dim uk As Integer = CInt(NUDartxt.Value)   ' raise or lower ancestor rectangle text
        Dim sizz As Single = bfon.Size   ' initialise bfon size
        Dim maxq1 As Integer ' number of lines with text in generation 1

        Dim htem As SizeF ' for strings measured
        Dim fonsz As Integer ' font point height

        htem = gf.MeasureString("W", bfon)
        fonsz = CInt(Int(htem.Height))

        Dim tiplibo1 As Boolean  ' tops of lines bold flag

        ' work out flag to print tops of lines in bold

        tiplibo1 = KbTLB.Checked

        Dim uwrng As Integer ' generation used to measure rectangle
        Dim uhrng As Integer ' generation used to measure rectangle height

        uwrng = ax
        uhrng = ay

        For ktr = 1 To ng
            If ktr > 1 Then Bo(tiplibo1, sizz)

            Select Case ktr
                Case 1
                    maxq1 = 12
                    ' Trailing empty subject lines are dropped. At least one line is kept even
                    ' when all are empty.
                    Do While g1(1, maxq1) = ""
                        maxq1 -= 1
                        If maxq1 <= 1 Then Exit Do
                    Loop

                    GraBld(maxq1)

                    eslie = xg1
                    ' The ellipse is 1.2 line heights per used line, adjusted by ap (NUDell1, −10
                    ' to 40). Example: 5 lines and hmx 14 give 84, so elh = 84 + ap.
                    aslie = CInt(Int(maxq1 * hmx * 1.2))
                    elh = aslie + ap
                    gf.FillEllipse(ffb, eslie, ciy - elh \ 2, uwrng, elh)
                    gf.DrawEllipse(pn, eslie, ciy - elh \ 2, uwrng, elh)
                    finji = CInt(hmx)

                    For ktr3 = 1 To maxq1
                        If g1(1, ktr3) = "" Then Continue For  ' if string is empty then skip if free lines available
                        If bbd(ktr3) Then
                            ' ko1 (NUDfosz1, −2 to 4) changes the subject's font size against that
                            ' of the ancestors.
                            Bo(True, sizz + ko1)
                        Else
                            Bo(False, sizz + ko1)
                        End If
                        htem = gf.MeasureString(g1(1, ktr3), bfon)
                        ' wj is half the text width, so each line is centred on cix.
                        wj = CInt(Int(htem.Width)) \ 2
                        Dim yiu As Integer
                        yiu = (ktr3 - ((maxq1 + 2) \ 2)) * finji - (finji \ 2)
                        gf.DrawString(g1(1, ktr3), bfon, vdba, _
                                      cix - wj, _
                                      ciy + yiu - ko2)
                    Next
                    ' The regular ancestor font is restored before generation 2.
                    Bo(False, sizz)

                Case 2, 3, 4, 5, 6
                    'draw rectangles in generations 2 to 6
                    For ktr2 = 1 To 2 ^ (ktr - 1)

                        Select Case ktr
                            Case 2
                                eslie = xg2(ktr2)
                                aslie = yg2(ktr2)
                                aname(1) = g2(ktr2, 1)
                                aname(2) = g2(ktr2, 2)
                                aname(3) = g2(ktr2, 3)
                                aname(4) = g2(ktr2, 4)
                            Case 3
                                eslie = xg3(ktr2)
                                aslie = yg3(ktr2)
                                aname(1) = g3(ktr2, 1)
                                aname(2) = g3(ktr2, 2)
                                aname(3) = g3(ktr2, 3)
                                aname(4) = g3(ktr2, 4)
                            Case 4
                                eslie = xg4(ktr2)
                                aslie = yg4(ktr2)
                                aname(1) = g4(ktr2, 1)
                                aname(2) = g4(ktr2, 2)
                                aname(3) = g4(ktr2, 3)
                                aname(4) = g4(ktr2, 4)
                            Case 5
                                eslie = xg5(ktr2)
                                aslie = yg5(ktr2)
                                aname(1) = g5(ktr2, 1)
                                aname(2) = g5(ktr2, 2)
                                aname(3) = g5(ktr2, 3)
                                aname(4) = g5(ktr2, 4)
                            Case 6
                                eslie = xg6(ktr2)
                                aslie = yg6(ktr2)
                                aname(1) = g6(ktr2, 1)
                                aname(2) = g6(ktr2, 2)
                                aname(3) = g6(ktr2, 3)
                                aname(4) = g6(ktr2, 4)
                        End Select

                        ' Odd members take the slot 3 colour and even members slot 4.
                        If ktr2 Mod 2 = 1 Then
                            bru = fwb
                        Else
                            bru = mbb
                        End If
                        gf.FillRectangle(bru, eslie, aslie, uwrng, uhrng)
                        gf.DrawRectangle(pn, eslie, aslie, uwrng, uhrng)

                        ' A rectangle whose first line is empty gets no text at all, even if later
                        ' lines are filled.
                        If aname(1) <> "" Then
                            ' work out frow (first row to display lines) value
                            frow = nn
                            For ktr4 = nn To 1 Step -1
                                If aname(ktr4) = "" Then
                                    Continue For
                                Else
                                    frow = ktr4
                                    Exit For
                                End If
                            Next

                            ' work out vertical text offset wtr number of lines vs maximum nn lines
                            Select Case nn - frow
                                Case 0
                                    yofs = 0
                                Case 1
                                    yofs = CSng(hmx / 2)
                                Case 2
                                    yofs = hmx
                                Case 3
                                    yofs = CSng(hmx * 1.5)
                            End Select


                            For ktr3 = 1 To nn
                                If ktr3 = 1 And kb Then Bo(True, sizz)
                                htem = gf.MeasureString(aname(ktr3), bfon)
                                wj = Int(htem.Width)  ' get truncated string width


                                ' Members in the lower half sit left of centre, so their text is
                                ' right-aligned toward the chart centre. Example: ax 150 and text
                                ' 90 wide give xofs 50, so the text ends 5 px inside the right
                                ' edge.
                                If ktr2 <= 2 ^ (ktr - 1) \ 2 Then
                                    xofs = CInt(ax - 10 - wj)
                                Else
                                    xofs = 0
                                End If

                                ' A positive uk (NUDartxt, −20 to 20) raises the text.
                                tyo = 5 + hmx * ktr3 - hmx + yofs - uk
                                gf.DrawString(aname(ktr3), bfon, vdba, _
                                              eslie + 5 + xofs, _
                                              aslie + tyo)

                                If ktr3 = 1 Then Bo(False, sizz)
                            Next ktr3
                        End If
                    Next ktr2
            End Select
        Next ktr

        Return True
L0:
        MsgBox("F691  A " & ktr & " B " & ktr2 & " C " & ktr3, MsgBoxStyle.OkOnly, "Error during drawing")
        Return (False)

    End Function

    Private Function TetSD(ByVal gt As Graphics) As Boolean
        ' write data line for subject and search data

        Dim gagw As Brush = New SolidBrush(Color.FromArgb(255, ko(2, bselco(2), 0), ko(2, bselco(2), 1), ko(2, bselco(2), 2))) ' brush used in drawing text
        Dim grwg As Brush
        Dim grwb As Brush

        Dim yax As Single
        Dim waru As Single
        Dim wadj As Single
        Dim z As String
        grwg = New SolidBrush(Color.FromArgb(255, &H40, &H40, &H40))
        grwb = New SolidBrush(Color.FromArgb(255, 0, 128, 0))

        On Error GoTo L0

        waru = bfon.Size
        z = Trim(TbChtTtl.Text)

        ' With 4 generations and fewer than 3 lines there is no room for title or footer. Code 6
        ' is queued for NdDrM to explain after drawing.
        If ng = 4 And nn < 3 Then
            mnums = mnums & "6"
        Else

            Dim tempo As SizeF

            If (z = "") Then
                ' do not write title
            Else

                bfon = New Font(bfonfam, waru, FontStyle.Regular, GraphicsUnit.Pixel)
                ' The title size grows with ng. Example: 12 px at ng 6 gives Int(28.8) = 28.
                Bo(True, Int(bfon.Size * (ng * 0.4)))
                tempo = gt.MeasureString(z, bfon)
                wadj = CInt(Int(tempo.Width)) \ 2
                gt.DrawString(z, bfon, gagw, cix - wadj, bdr) ' draw title text
                Bo(False, waru)
            End If

            Dim yar As FontFamily
            Dim hihe As Single
            Dim yish As Single
            Dim eslie As Single

            ' bfonfam is swapped for the footer and restored at the end, because Bo and later
            ' redraws build fonts from it.
            yar = bfonfam
            bfonfam = System.Drawing.FontFamily.GenericSansSerif
            bfon = New Font(bfonfam, waru * 0.8, FontStyle.Bold, GraphicsUnit.Pixel)

            ' finally write the date and me
            z = "Drawn with 2G Ancestors software - " & Format(Now(), "yyyy.MM.dd")

            ' The full footer is measured only to centre it. The pieces below are then drawn one
            ' after another.
            tempo = gt.MeasureString(z, bfon)
            wadj = CInt(Int(tempo.Width)) \ 2
            ' The footer sits 1.7 text heights above the bottom border.
            yish = CSng(tempo.Height * 1.7)
            hihe = 0.08 * yish
            eslie = (cix - wadj)
            yax = iy - bdr - yish
            z = "Drawn with "
            gt.DrawString(z, bfon, grwg, eslie, yax)
            tempo = gt.MeasureString(z, bfon)
            eslie = eslie + tempo.Width

            z = "2"
            gt.DrawString(z, bfon, grwb, eslie, yax + hihe)
            tempo = gt.MeasureString(z, bfon)
            ' Each piece advances by only part of its measured width (0.7, 0.6, 0.95), which pulls
            ' the pieces closer. "2" is lowered and "G" raised by 8% of yish.
            eslie = eslie + tempo.Width * 0.7
            z = "G"
            gt.DrawString(z, bfon, grwb, eslie, yax - hihe)
            tempo = gt.MeasureString(z, bfon)
            eslie = eslie + tempo.Width * 0.6
            z = " Ancestors"
            gt.DrawString(z, bfon, grwb, eslie, yax)
            tempo = gt.MeasureString(z, bfon)
            eslie = eslie + tempo.Width * 0.95
            z = " software - " & Format(Now(), "yyyy.MM.dd")
            gt.DrawString(z, bfon, grwg, eslie, yax)

            bfonfam = System.Drawing.FontFamily.GenericMonospace
            bfon = New Font(bfonfam, waru * 0.8, FontStyle.Bold, GraphicsUnit.Pixel)
            z = "www.chartworks.example"
            tempo = gt.MeasureString(z, bfon)
            wadj = CInt(Int(tempo.Width)) \ 2
            gt.DrawString(z, bfon, grwg, cix - wadj, iy - bdr - Int(tempo.Height * 0.8))

            ' Back to the user's family, in regular style, at the size on entry.
            bfonfam = yar
            bfon = New Font(bfonfam, waru, FontStyle.Regular, GraphicsUnit.Pixel)

        End If

        Return True
L0:
        MsgBox("F252", , "Error writing details")
        Return (False)
    End Function

    Private Function Parli(ByVal gp As Graphics) As Boolean

        Dim xefr As Integer  ' half width
        Dim ktr, ktr3, ktr4, ktr5, yref As Integer
        Dim ko3 As Integer  ' additional xpos for rectangles squeezed in
        ' temporary paper, brush, pen for parent line drawing
        Dim vpn As Pen
        Dim ptb As Brush  ' pen and brush for drawing lines
        ptb = New SolidBrush(Color.FromArgb(255, ko(2, bselco(2), 0), ko(2, bselco(2), 1), ko(2, bselco(2), 2)))
        vpn = New Pen(ptb, 1)

        On Error GoTo L0

        Dim k1 As Object = 0 ' lower child x
        Dim y1 As Object = 0 ' lower child middle y
        Dim k2 As Object = 0 ' upper child x
        Dim y2 As Object = 0 ' upper child middle y
        Dim k3 As Object = 0 ' lower child x
        Dim y3 As Object = 0 ' lower child middle y
        Dim xr As Integer  ' resulting xr coordinate
        Dim yr As Integer  ' resulting yr coordinate
        yr = 0

        ' Heavier lines are used for fonts over 15 px, the same test that widens gax in BFini.
        If bfon.Size > 15 Then
            vpn = New Pen(ptb, 3)
        End If

        ' Parli runs before Franc, so this line and the lines below may cross rectangles and the
        ' centre ellipse, and their fills cover those parts. Moving Parli after Franc would leave
        ' lines across the boxes.
        gp.DrawLine(vpn, xg2(1), (iy \ 2), xg2(2), (iy \ 2)) ' draw outer base of centre generation 2 parent lines

        For ktr = 2 To ng - 1   ' cycle through pairs of lines for each generation
            For ktr3 = 1 To (2 ^ (ktr - 1))
                ktr4 = ktr3 * 2  ' find out upper value
                ktr5 = ktr4 - 1  ' find ot lower value
                ' code for gen 2

                Select Case ktr
                    Case 2
                        k1 = xg2(ktr3)
                        y1 = yg2(ktr3)
                        k2 = xg3(ktr5)  ' lower child x
                        y2 = yg3(ktr5)  ' lower child middle y
                        k3 = xg3(ktr4)  ' upper child x
                        y3 = yg3(ktr4)  ' upper child middle y
                    Case 3
                        k1 = xg3(ktr3)
                        y1 = yg3(ktr3)
                        k2 = xg4(ktr5)  ' lower child x
                        y2 = yg4(ktr5)  ' lower child middle y
                        k3 = xg4(ktr4)  ' upper child x
                        y3 = yg4(ktr4)  ' upper child middle y
                    Case 4
                        k1 = xg4(ktr3)
                        y1 = yg4(ktr3)
                        k2 = xg5(ktr5)  ' lower child x
                        y2 = yg5(ktr5)  ' lower child middle y
                        k3 = xg5(ktr4)  ' upper child x
                        y3 = yg5(ktr4)  ' upper child middle y
                    Case 5
                        k1 = xg5(ktr3)
                        y1 = yg5(ktr3)
                        k2 = xg6(ktr5)  ' lower child x
                        y2 = yg6(ktr5)  ' lower child middle y
                        k3 = xg6(ktr4)  ' upper child x
                        y3 = yg6(ktr4)  ' upper child middle y
                End Select


                ' Members in the upper half are right of centre (see FiTL), so their lines leave
                ' from the rectangle's right edge (ko3 = ax). The others leave from the left edge.
                ' Fan lines end on the parent's far edge, and Franc's fill hides the part inside.
                If ktr3 > (2 ^ (ktr - 1)) \ 2 Then       ' if on left hand side of chart
                    xefr = 1
                Else
                    ' on right hand side of chart
                    xefr = -1
                End If
                If xefr = 1 Then
                    ko3 = ax
                Else
                    ko3 = 0
                End If

                ' yr is the vertical middle of the child rectangle. yref below is the middle of
                ' each parent.
                yr = CInt(y1 + ay \ 2)

                Select Case sqzz
                    Case 0
                        ' \ binds looser than *, so this is gax \ (2 × xefr). For the even gax
                        ' values 10 and 16 it equals half the gap, signed toward the parents.
                        xr = CInt(k1 + ko3 + gax \ 2 * xefr)
                        gp.DrawLine(vpn, k1 + ko3, yr, xr, yr) ' draw the first line halfway across gap
                    Case Else
                        ' With squeeze on, the parent column is pulled in by sqgax, which can be
                        ' wider than gax. The trunk therefore drops from the middle of the child
                        ' rectangle, and the child's own fill hides its start.
                        xr = CInt(k1 + ax \ 2)

                End Select

                ' lower fan line
                yref = CInt(y2 + ay \ 2)
                gp.DrawLine(vpn, xr, yr, xr, yref)
                gp.DrawLine(vpn, xr, yref, k2 + ko3, yref)

                ' upper fan line
                yref = CInt(y3 + ay \ 2)
                gp.DrawLine(vpn, xr, yr, xr, yref)
                gp.DrawLine(vpn, xr, yref, k3 + ko3, yref)
            Next ktr3


        Next ktr

        vpn = New Pen(ptb, 1)
        Return True
L0:
        MsgBox("F719", MsgBoxStyle.OkOnly, "Error drawing parent lines")
        Return (False)
    End Function

    Private Function FiTL() As Boolean

        ' set top left xg1 and yg1 coordinates for generation 1
        '  and xg2(lng) and yg2(lng) coordinates for generation 2
        '  and xg3(lng) and yg3(lng) coordinates for generation 3

        On Error GoTo L0
        Const fx As Integer = 1 ' hardwired constant
        Const fy As Integer = 1 ' hardwired constant
        Dim ktg As Integer
        Dim ktr3 As Integer
        Dim maxig As Integer
        Dim maxi As Integer
        Dim xefr As Integer
        Dim yr As Integer
        Dim jumper As Integer
        Dim wadji As Integer
        Dim holdon As Integer

        For ktg = fx To ng   ' cycle for each generation
            maxig = 2 ^ (ktg - 1)  ' maximum members in that generation 
            maxi = maxig \ 4
            jumper = maxig \ 2
            wadji = jumper + maxi
            holdon = 0
            Dim olde As Integer
            olde = 0
            ' From generation 3 on, each column is pulled toward the centre by one more sqgax than
            ' the column inside it. The outermost column keeps the same pull as its neighbour
            ' (olde = 1), so the largest pull is ng − 3 steps, as subtracted from ix in BFini.
            If ktg = ng Then olde = 1
            If ktg > 2 Then holdon = sqgax

            For ktr3 = fy To maxig

                If ktr3 > jumper Then       ' if on left hand side of chart  
                    xefr = 1
                Else                        ' on right hand side of chart
                    xefr = -1
                End If

                ' xefr = 1 puts members in the upper half of each generation to the right of cix
                ' and the rest to the left. The ax \ 2 term places the column centre, not its left
                ' edge, ktg − 1 steps of ax + gax from cix. Example: cix 895, ax 150, gax 10,
                ' generation 3 on the right: 895 + 320 − 75 = 1140.
                yr = cix + (ktg - 1) * (ax + gax) * xefr - ax \ 2

                Select Case ktg
                    Case 1
                        xg1 = yr
                    Case 2
                        xg2(ktr3) = yr
                    Case 3
                        xg3(ktr3) = yr - holdon * (1 - olde) * xefr
                    Case 4
                        xg4(ktr3) = yr - holdon * (2 - olde) * xefr
                    Case 5
                        xg5(ktr3) = yr - holdon * (3 - olde) * xefr
                    Case 6
                        xg6(ktr3) = yr - holdon * (4 - olde) * xefr
                End Select
            Next ktr3

        Next ktg

        Return True
L0:
        MsgBox("F692 X  " & yr & " Sign " & xefr, MsgBoxStyle.OkOnly, "Error with dimensioning")
        Return (False)
    End Function

    Private Function Fi6y() As Boolean
        ' assign values for yg6 members 1 --> 32
        ' and 16 values of yg5 and 8 values of yg4 and 4 values of yg3 
        '                and 2 values of yg2


        On Error GoTo L0

        ' Assign yg2 (0 and yg6 (0)  zero and one or 1 and 32
        ' for centre and lower ends and assign
        ' assign values from 1 to 8 on left side of chart to lower tops of
        ' upper 8 pairs of rectangles  and
        ' from 9 to 16 to upper tops of the lower bank of rectangles
        ' then assign intermediate values

        Dim gherkin As Integer
        Dim yab(8) As Integer

        Dim ktr As Integer

        ' yab holds the midline of each pair of outer rectangles. The top midline is one rectangle
        ' and half a gap below the border, and the bottom one mirrors it. The rest are spread
        ' evenly between them with integer division. Example: bdr 20, ay 66, pgay 10 and iy 1316
        ' give yab(1) = 91, yab(8) = 1225 and yab(2) = 91 + 1134 \ 7 = 253.
        yab(1) = bdr + ay + pgay \ 2
        yab(8) = iy - bdr - ay - pgay \ 2
        For ktr = 2 To 7
            yab(ktr) = yab(1) + (yab(8) - yab(1)) * (ktr - 1) \ (8 - 1)
        Next ktr

        ' Odd members are the upper rectangle of a pair and even members the lower. Members 17 to
        ' 32 are the other side of the chart and reuse the same yab rows, so both sides mirror
        ' each other.
        For ktr = 1 To 32
            Select Case ktr
                Case 1, 3, 5, 7, 9, 11, 13, 15
                    gherkin = yab((ktr + 1) \ 2) - pgay \ 2 - ay
                Case 2, 4, 6, 8, 10, 12, 14, 16
                    gherkin = yab((ktr + 1) \ 2) + pgay \ 2
                Case 17, 19, 21, 23, 25, 27, 29, 31
                    gherkin = yab(((ktr - 16) + 1) \ 2) - pgay \ 2 - ay
                Case 18, 20, 22, 24, 26, 28, 30, 32
                    gherkin = yab(((ktr - 16) + 1) \ 2) + pgay \ 2
            End Select
            yg6(ktr) = gherkin
        Next ktr


        ' Each generation 5 rectangle is centred on the midline between its two parents, yg6(2k −
        ' 1) and yg6(2k).
        For ktr = 1 To 16
            Select Case ktr
                Case 1 To 8
                    gherkin = yab(ktr) - ay \ 2
                Case 9 To 16
                    gherkin = yab(ktr - 8) - ay \ 2
            End Select
            yg5(ktr) = gherkin
        Next ktr

        ' Generations 4 and 3 sit halfway between the tops of their two parents.
        For ktr = 1 To 8
            gherkin = (yg5(ktr * 2) + yg5(ktr * 2 - 1)) \ 2
            yg4(ktr) = gherkin
        Next ktr

        For ktr = 1 To 4
            gherkin = (yg4(ktr * 2) + yg4(ktr * 2 - 1)) \ 2
            yg3(ktr) = gherkin
        Next ktr

        ' Generations 1 and 2 are centred on the chart's middle row.
        yg2(1) = ciy - ay \ 2
        yg2(2) = ciy - ay \ 2
        yg1 = ciy - ay \ 2
        Return True
L0:
        MsgBox("F696 var " & gherkin, MsgBoxStyle.OkOnly, "Error with dimensioning")
        Return (False)

    End Function

    Private Function Fi5y() As Boolean
        ' assign values for yg5 members 1 --> 16 and 8 values of yg4 and 4 values of yg3
        '                and 2 values of yg2 and 1 value of yg1


        On Error GoTo L0

        ' assign yg2(zero) and yg5(zero)  zero and one or 1 and 16
        ' for centre and lower ends and assign
        ' assign values from 1 to 4 on left side of chart to lower tops of
        ' upper 4 pairs of rectangles  and
        ' from 9 to 12 to upper tops of the lower bank of rectangles
        ' then assign intermediate values

        Dim gherkin As Integer
        Dim yab(4) As Integer

        Dim ktr As Integer

        ' This is the same layout as Fi6y, with 4 pairs per side.
        yab(1) = bdr + ay + pgay \ 2
        yab(4) = iy - bdr - ay - pgay \ 2
        For ktr = 2 To 3
            yab(ktr) = yab(1) + (yab(4) - yab(1)) * (ktr - 1) \ (4 - 1)
        Next ktr

        For ktr = 1 To 16
            Select Case ktr
                Case 1, 3, 5, 7
                    gherkin = yab((ktr + 1) \ 2) - pgay \ 2 - ay
                Case 2, 4, 6, 8
                    gherkin = yab((ktr + 1) \ 2) + pgay \ 2
                Case 9, 11, 13, 15
                    gherkin = yab(((ktr - 8) + 1) \ 2) - pgay \ 2 - ay
                Case 10, 12, 14, 16
                    gherkin = yab(((ktr - 8) + 1) \ 2) + pgay \ 2
            End Select
            yg5(ktr) = gherkin
        Next ktr


        For ktr = 1 To 8
            Select Case ktr
                Case 1 To 4
                    gherkin = yab(ktr) - ay \ 2
                Case 5 To 8
                    gherkin = yab(ktr - 4) - ay \ 2
            End Select
            yg4(ktr) = gherkin
        Next ktr

        For ktr = 1 To 4
            gherkin = (yg4(ktr * 2) + yg4(ktr * 2 - 1)) \ 2
            yg3(ktr) = gherkin
        Next ktr

        yg2(1) = ciy - ay \ 2
        yg2(2) = ciy - ay \ 2
        yg1 = ciy - ay \ 2
        Return True
L0:
        MsgBox("F695 var " & gherkin, MsgBoxStyle.OkOnly, "Error with dimensioning")
        Return (False)

    End Function

    Private Function Fi4y() As Boolean
        ' assign values for yg4 members 1 --> 8 and 4 values of yg3
        '                and 2 values of yg2 and 1 value of yg1


        On Error GoTo L0

        ' assign yg2 (one and two) and yg4 (one and 2)  one and two
        ' for centre and lower ends and assign
        ' assign values from 1 to 4 on left side of chart to lower tops of
        ' upper 4 pairs of rectangles  and
        ' from 1 to 4 on right hand side to upper tops of the lower bank of rectangles
        ' then assign intermediate values

        Dim gherkin As Integer
        Dim yab(2) As Integer

        Dim ktr As Integer


        ' There are only two pairs per side here: the top pair hugs the upper border and the
        ' bottom pair the lower one.
        yab(1) = bdr + ay + pgay \ 2
        yab(2) = iy - bdr - ay - pgay \ 2

        For ktr = 1 To 8
            Select Case ktr
                Case 1, 3

                    gherkin = yab(((ktr + 1) \ 2)) - pgay \ 2 - ay

                Case 2, 4

                    gherkin = yab(((ktr + 1) \ 2)) + pgay \ 2

                Case 5, 7

                    gherkin = yab(((ktr - 4) + 1) \ 2) - pgay \ 2 - ay

                Case 6, 8

                    gherkin = yab(((ktr - 4) + 1) \ 2) + pgay \ 2

            End Select
            yg4(ktr) = gherkin
        Next ktr

        For ktr = 1 To 4
            Select Case ktr
                Case 1, 2

                    gherkin = yab(ktr) - ay \ 2

                Case 3, 4

                    gherkin = yab(ktr - 2) - ay \ 2

            End Select

            yg3(ktr) = gherkin
        Next ktr

        yg2(1) = ciy - ay \ 2
        yg2(2) = ciy - ay \ 2
        yg1 = ciy - ay \ 2
        Return True
L0:
        MsgBox("F694 var " & gherkin, MsgBoxStyle.OkOnly, "Error with dimensioning")
        Return (False)

    End Function

    Private Function Fi3y() As Boolean
        ' assign values for yg3 members 1 --> 4 and 2 values of yg2
        '                and 1 value of yg1

        On Error GoTo L0

        Dim gherkin As Integer
        Dim ktr As Integer
        ' assign yg3 for upper and lower ends
        For ktr = 1 To 4
            Select Case ktr
                Case 1, 3
                    gherkin = bdr
                Case 2, 4
                    gherkin = iy - bdr - ay
            End Select
            yg3(ktr) = gherkin
        Next ktr
        yg2(1) = ciy - ay \ 2
        yg2(2) = ciy - ay \ 2
        yg1 = ciy - ay \ 2
        Return True
L0:
        MsgBox("F693 var " & gherkin, MsgBoxStyle.OkOnly, "Error with dimensioning")
        Return (False)

    End Function

    Private Function Fia() As Boolean
        wmx = 0
        hmx = 0

        ' Refresh paints synchronously, so Meas has filled wmx and hmx before ax and ay are worked
        ' out below. They are zeroed first because Meas only ever raises them.
        whu = 5
        ChtA.Refresh()


        ' Example: widest text 143.6 px, hmx 14.2 and nn 4 give ax = 153 and ay = 4 × 14 + 10 =
        ' 66.
        ax = CInt(Int(wmx) + 10)
        ay = CInt(nn * Int(hmx) + 10)

        Return (True)

    End Function

    Private Sub CmdSelFon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelFon.Click
        ' select font from dialog box and return information from the font object to labels
        ' after sizing up
        ' bfon is name of rectangle font

        If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            bfonfam = FontDialog1.Font.FontFamily

            ' fine tune font size
            If FontDialog1.Font.Size > 18 Then
                bfon = New Font(bfonfam, 18, FontStyle.Regular, GraphicsUnit.Pixel)
            Else
                bfon = New Font(bfonfam, FontDialog1.Font.Size, FontStyle.Regular, GraphicsUnit.Pixel)
            End If

            If FontDialog1.Font.Size < 12 Then
                bfon = New Font(bfonfam, 12, FontStyle.Regular, GraphicsUnit.Pixel)
            End If

            TbActFon.Font = bfon
            TbActFon.Text = bfonfam.Name
            TbFonSty.Text = bfon.Style.ToString
            TbSizPix.Text = bfon.Size.ToString  ' remove to limit ability of user to alter font size.

        End If
        Exit Sub
    End Sub

    Private Function Meas(ByVal m As Object) As Boolean
        ' measure sizes of text to be displayed using active font

        Dim wa As Single
        Dim ha As Single
        Dim pas As SizeF  ' required by measure string
        Dim selx As SizeF  ' dimension of text
        Dim ktr, ktr2, ktr3 As Integer
        selx = New SizeF


        On Error GoTo L0

        ' set bold to true if it is the start of a word
        For ktr = 1 To 6
            Select Case ktr

                Case 1
                    For ktr2 = 1 To 12
                        ' measure each string in ktr2 column of generation1 array g1,  

                        If ktr2 = 1 And kb Then Bo(True, bfon.Size)
                        pas = m.MeasureString(g1(1, ktr2), bfon)
                        selx = pas

                        If ktr2 = 1 Then Bo(False, bfon.Size)
                        wa = selx.Width
                        ha = selx.Height
                        If wa > wmx Then wmx = wa  ' keep track of largest width
                        If ha > hmx Then hmx = ha  ' and largest height

                    Next ktr2
                Case 2
                    For ktr3 = 1 To 2
                        For ktr2 = 1 To 4
                            If ktr2 = 1 And kb Then Bo(True, bfon.Size)
                            pas = m.MeasureString(g2(ktr3, ktr2), bfon)
                            selx = pas

                            If ktr2 = 1 Then Bo(False, bfon.Size)
                            wa = selx.Width
                            ha = selx.Height
                            If wa > wmx Then wmx = wa  ' keep track of largest width
                            If ha > hmx Then hmx = ha  ' and largest height

                        Next ktr2
                    Next ktr3
                Case 3
                    For ktr3 = 1 To 4
                        For ktr2 = 1 To 4
                            If ktr2 = 1 And kb Then Bo(True, bfon.Size)
                            pas = m.MeasureString(g3(ktr3, ktr2), bfon)
                            selx = pas

                            If ktr2 = 1 Then Bo(False, bfon.Size)
                            wa = selx.Width
                            ha = selx.Height
                            If wa > wmx Then wmx = wa  ' keep track of largest width
                            If ha > hmx Then hmx = ha  ' and largest height

                        Next ktr2
                    Next ktr3
                Case 4
                    For ktr3 = 1 To 8
                        For ktr2 = 1 To 4
                            If ktr2 = 1 And kb Then Bo(True, bfon.Size)
                            pas = m.MeasureString(g4(ktr3, ktr2), bfon)
                            selx = pas

                            If ktr2 = 1 Then Bo(False, bfon.Size)
                            wa = selx.Width
                            ha = selx.Height
                            If wa > wmx Then wmx = wa  ' keep track of largest width
                            If ha > hmx Then hmx = ha  ' and largest height

                        Next ktr2
                    Next ktr3
                Case 5
                    For ktr3 = 1 To 16
                        For ktr2 = 1 To 4
                            If ktr2 = 1 And kb Then Bo(True, bfon.Size)
                            pas = m.MeasureString(g5(ktr3, ktr2), bfon)
                            selx = pas

                            If ktr2 = 1 Then Bo(False, bfon.Size)
                            wa = selx.Width
                            ha = selx.Height
                            If wa > wmx Then wmx = wa  ' keep track of largest width
                            If ha > hmx Then hmx = ha  ' and largest height

                        Next ktr2
                    Next ktr3
                Case 6
                    For ktr3 = 1 To 32
                        For ktr2 = 1 To 4
                            If ktr2 = 1 And kb Then Bo(True, bfon.Size)
                            pas = m.MeasureString(g6(ktr3, ktr2), bfon)
                            selx = pas

                            If ktr2 = 1 Then Bo(False, bfon.Size)
                            wa = selx.Width
                            ha = selx.Height
                            If wa > wmx Then wmx = wa  ' keep track of largest width
                            If ha > hmx Then hmx = ha  ' and largest height

                        Next ktr2
                    Next ktr3
            End Select
        Next ktr
        ' These floors apply when every string is empty or tiny, so rectangles keep a usable size.
        If wmx < 7 Then wmx = 80
        If hmx < 8 Then hmx = 10
        Return True
L0:
        MsgBox("F451", MsgBoxStyle.OkOnly, "Error with dimensioning")
        Return (False)

    End Function

    ''' <summary>
    ''' Replaces bfon with a new font of family bfonfam. Every size and bold change in this form
    ''' goes through here, so bfonfam must already hold the wanted family.
    ''' </summary>
    Private Sub Bo(ByVal wha As Boolean, ByVal sizz As Single)
        ' determine whether font should be bold and also sizes
        Dim gutz As FontStyle
        On Error GoTo L0
        If wha Then
            gutz = FontStyle.Bold
        Else
            gutz = FontStyle.Regular
        End If
        bfon = New Font(bfonfam, sizz, gutz, GraphicsUnit.Pixel)
        Exit Sub
L0:
        MsgBox("F266", , "Error controlling font")
    End Sub

    Private Sub GraBld(ByVal max1 As Integer)
        ' transfer generation 1 checkbox data to global array
        Dim ktr As Integer
        For ktr = 1 To max1
            Select Case ktr
                Case 1
                    bbd(1) = Ck01.Checked
                Case 2
                    bbd(2) = Ck02.Checked
                Case 3
                    bbd(3) = Ck03.Checked
                Case 4
                    bbd(4) = Ck04.Checked
                Case 5
                    bbd(5) = Ck05.Checked
                Case 6
                    bbd(6) = Ck06.Checked
                Case 7
                    bbd(7) = Ck07.Checked
                Case 8
                    bbd(8) = Ck08.Checked
                Case 9
                    bbd(9) = Ck09.Checked
                Case 10
                    bbd(10) = Ck10.Checked
                Case 11
                    bbd(11) = Ck11.Checked
                Case 12
                    bbd(12) = Ck12.Checked
            End Select
        Next ktr
    End Sub

    Private Sub Bvyp()
        ' set up picture box and so forth ready for a new chart ie initialise FEILEAC

        whu = 0
        ' Once bm is dropped, the save handler reports nothing to save until the next BFini.
        bm = Nothing
        If ChtA.Image IsNot Nothing Then ChtA.Image = Nothing

        VScrollBar1.Visible = False   ' hide scroll bars initially
        HScrollBar1.Visible = False

        ChtA.Size = New Size(px, py) ' default size of picturebox ChtA, set in FEILEAC
        ChtA.BackColor = Color.White ' reset colour
        tiplibo = KbTLB.Checked


    End Sub

    Private Sub FEILEAC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Bvyp()

    End Sub

    Private Sub WholeChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WholeChartToolStripMenuItem.Click

        whu = 0

        HScrollBar1.Visible = False
        VScrollBar1.Visible = False

        ' Zoom scales bm into the 992 × 439 box, so nothing overflows and the scroll bars are
        ' hidden.
        ChtA.SizeMode = PictureBoxSizeMode.Zoom
        ChtA.BackColor = Color.Black
        ChtA.Image = bm

        WholeChartToolStripMenuItem.Enabled = False
        ActualSizeChartToolStripMenuItem.Enabled = True


    End Sub

    Private Sub ActualSizeChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualSizeChartToolStripMenuItem.Click
        whu = 0
        ChtA.SizeMode = PictureBoxSizeMode.Normal
        ChtA.Size = New Size(px, py)
        ChtA.Image = bm

        DisplayScrollBars()

        SetScrollBarValues()

        WholeChartToolStripMenuItem.Enabled = True
        ActualSizeChartToolStripMenuItem.Enabled = False

    End Sub

    Private Sub ChartDimensionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartDimensionsToolStripMenuItem.Click

        MsgBox("Width " & Format(ix, "#####0") & ", Height " & Format(iy, "#####0"), MsgBoxStyle.OkOnly, "Chart Dimensions in pixels")

    End Sub

    Private Sub FontChartSizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontChartSizeToolStripMenuItem.Click

        MsgBox("The size of the chart in pixels is controlled by the Font Size" & vbNewLine & "selected by the user." & vbNewLine & vbNewLine & _
               "The default font size is 12 pt which gives a satisfactory print" & vbNewLine & _
               "resolution for a chart that is to be inserted into an A4 page" & vbNewLine & _
               "document. If higher resolution is required then increase font" & vbNewLine & _
               "size up to 18 pt." & vbNewLine & vbNewLine & bcauz, MsgBoxStyle.OkOnly, "Font/Chart size")


    End Sub

    Private Sub NdDrM()
        ' display any notes about reasons for failure to write up details, titles and comments
        ' etc to the chart
        On Error GoTo L3
        If mnums = "" Then Exit Sub
        ' mnums is read one digit at a time from the left. Only 6 produces a message; other digits
        ' are consumed silently. mnums is emptied at the end so each code is shown once.
        Do While mnums <> ""
            Dim ktr As Integer
            ktr = CInt(Val((Mid(mnums, 1, 1))))
            Select Case ktr
                Case 1

                Case 2

                Case 3

                Case 4

                Case 5

                Case 6
                    MsgBox("Titles have NOT been printed because of lack of space." & vbNewLine & vbNewLine & _
                           "Remedy:" & vbNewLine & _
                           "Select at least 3 lines to display when drawing only 4 generations.", MsgBoxStyle.OkOnly, "Dimension Problem")
                Case 7

                Case 8

            End Select

            Dim ktr2 As Integer
            ktr2 = Len(mnums)
            If ktr2 >= 2 Then
                mnums = Mid(mnums, 2, ktr2 - 1)
            Else
                Exit Do
            End If
        Loop
        mnums = ""
        whu = 0
        Exit Sub
L3:
    End Sub

    Private Sub PictureBoxes_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseUp, PB2.MouseUp, PB3.MouseUp, PB4.MouseUp, PB5.MouseUp, PB0.MouseUp
        ' detect mouse position and change selected colour for next chart overall background
        Dim hat As Integer  ' row index
        Dim finj As Integer  'column index number to select
        Dim tary As Object = PB0
        On Error GoTo L0
        ' The third character of the sender's name (PB0 to PB5) is the bselco slot.
        hat = CInt(Val(Mid(sender.name.ToString, 3, 1)))

        ' Swatches are 15 px wide at a 17 px pitch starting at x = 3, matching the ring in Rcing.
        ' Clicks in the gaps or past 102 are ignored.
        Select Case e.Location.X
            Case 3 To 17   ' column zero
                finj = 0
            Case 20 To 34  'column one
                finj = 1
            Case 37 To 51  'column two
                finj = 2
            Case 54 To 68  'column three
                finj = 3
            Case 71 To 85  'column four
                finj = 4
            Case 88 To 102  'column five
                finj = 5
            Case Else
                Exit Sub
        End Select

        ' now replace old colour with new one

        If finj > mxco(hat) Then     'mxco is max colours selected
            Beep()
        Else


            If bselco(hat) = finj Then
                Beep()
                Exit Sub
            Else
                ' construct adjusted colour set
                bselco(hat) = finj
                ' now activate colour selection image change in picturebox
                Select Case hat
                    Case 0
                        tary = PB0
                    Case 1
                        tary = PB1
                    Case 2
                        tary = PB2
                    Case 3
                        tary = PB3
                    Case 4
                        tary = PB4
                    Case 5
                        tary = PB5
                End Select

                ' Assigning Image repaints the box, and its Paint handler draws the ring at the
                ' new column.
                tary.Image = cobm(hat)
            End If

        End If

        Exit Sub
L0:
        MsgBox("F437", MsgBoxStyle.OkOnly, "Error - selected colour not utilised")

    End Sub

    Private Sub PB0_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB0.Paint

        Dim mgo As Graphics = e.Graphics

        On Error GoTo L0

        Rcing(mgo, 0)


        Exit Sub

L0:
        MsgBox("F720", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub

    Private Sub PB1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB1.Paint
        Dim mgo As Graphics = e.Graphics
        On Error GoTo L0

        Rcing(mgo, 1)
        Exit Sub

L0:
        MsgBox("F721", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")

    End Sub

    Private Sub PB2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB2.Paint
        Dim mgo As Graphics = e.Graphics
        On Error GoTo L0

        Rcing(mgo, 2)
        Exit Sub

L0:
        MsgBox("F722", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub

    Private Sub PB3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB3.Paint
        Dim mgo As Graphics = e.Graphics
        On Error GoTo L0

        Rcing(mgo, 3)
        Exit Sub

L0:
        MsgBox("F723", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub

    Private Sub PB4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB4.Paint
        Dim mgo As Graphics = e.Graphics
        On Error GoTo L0

        Rcing(mgo, 4)
        Exit Sub

L0:
        MsgBox("F724", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")
    End Sub

    Private Sub PB5_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB5.Paint
        Dim mgo As Graphics = e.Graphics
        On Error GoTo L0

        Rcing(mgo, 5)
        Exit Sub

L0:
        MsgBox("F725", MsgBoxStyle.OkOnly, "Error attempting to ring a selected colour")

    End Sub

    Private Sub Rcing(ByVal gj As Graphics, ByVal ki As Integer)
        'ring colour selector
        On Error GoTo L0
        Dim apos As Integer  ' x coordinate of ring
        ' Example: column 2 gives apos 37, so the outer square spans x 34 to 54 around the swatch.
        apos = 3 + bselco(ki) * 17 ' defines which gap ring should be in


        gj.DrawRectangle(Pens.Black, apos - 3, 0, 20, 20)
        gj.DrawRectangle(Pens.White, apos - 2, 1, 18, 18)
        gj.DrawRectangle(Pens.Black, apos - 1, 2, 16, 16)
        Exit Sub
L0:
        MsgBox("F939 - Drawing of Colour Selector Square unsuccessful", MsgBoxStyle.OkOnly, "Repaint")
    End Sub



End Class
