Option Explicit On
Option Strict On

Imports System.Drawing.Drawing2D

''' <summary>
''' Borderless splash window that closes on a click, on a key press, or when Timer1 ticks, whichever
''' comes first. Timer1 is enabled from creation with a 5000 ms interval.
''' </summary>
Public Class BGOUT

    Private Sub BGOUT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bsho = False 'Set to false to indicate that the image does not appear
    End Sub

    Private Sub BGOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Close()
        Dispose()
    End Sub

    Private Sub BGOUT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Close()
        Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Close()
        Dispose()
    End Sub

    Private Sub BGOUT_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim gr As Graphics = e.Graphics
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' ClientSize is 401 by 401, so this puts the origin on the centre pixel. Every shape and
        ' string below is placed relative to that centre.
        gr.TranslateTransform(201, 201)
        Begsymb(gr)     'The circular chart symbol
        Itle(gr)        'The heading
    End Sub

    Private Sub Begsymb(ByVal gr As Graphics)
        Dim angle, rad, angle2, sinangle2, cosangle2 As Single
        Dim u, r, egg As Integer
        Dim KR As Rectangle
        Dim i, bi As Integer
        Dim br, br1, endbr As Brush
        Dim nc As Pen
        Dim nbr As Brush
        Dim beginbr As Brush = Brushes.White
        Dim wid, fac As Integer
        Dim eyes As Brush
        Dim er As Pen

        'To create the symbol, the brushes used for shading / background must first be defined
        'So also the pen colours to outline the shapes
        nbr = New SolidBrush(Color.FromArgb(255, 173, 216, 230))    'lightblue
        br = New SolidBrush(Color.FromArgb(255, 255, 182, 193)) 'lightpink
        br1 = New SolidBrush(Color.FromArgb(255, 144, 238, 144)) 'lightgreen
        endbr = New SolidBrush(Color.FromArgb(255, 128, 128, 128)) 'gray
        eyes = New SolidBrush(Color.FromArgb(255, 255, 255, 255)) 'white
        er = New Pen(eyes)
        nc = New Pen(endbr)             'pen with gray outline

        ' Ring u has radius (u-1)*fac+wid, giving 26, 52, 78, 104, 130 and 156 for u = 1 to 6. egg
        ' therefore starts at 156, the outermost ring's radius.
        fac = 26     'Define symbol characteristics
        wid = 26
        egg = wid + 5 * fac
        ' Each FillPie fills a whole wedge down to the centre, so rings are filled outermost
        ' first. Each smaller ring then paints over the inner part of the larger one.
        On Error GoTo jim
        'Fill the sections of each ring of the symbol moving from the outermost circle inwards
        For u = 6 To 1 Step -1
            'For each circle, create a new rectangle to contain the outline
            r = (u - 1) * fac + wid
            'Rect is the rectangle bounded by the ellipse for each step
            KR = New Rectangle(0 - r, 0 - r, r * 2, r * 2)
            ' Sections per ring are 1, 2, 4, 8, 16 and 32, so snag runs from 360 down to 11.25
            ' degrees.
            bi = CInt(2 ^ (u - 1))  'bi is the number of sections in this ring
            Dim snag As Single = CSng(360 / bi)
            For i = 1 To bi
                ' Ring 1 is skipped here because the centre is filled green separately after the
                ' loop.
                If u = 1 Then Exit For
                angle = CSng(((i - 1) / bi) * 360)  'Angle will accumulate as i increments
                ' GDI+ measures pie angles clockwise from 3 o'clock, so subtracting 90 starts the
                ' first section at 12 o'clock.
                angle2 = angle - 90 'Calculate the start angle
                ' Odd sections are blue and even ones pink.
                If i Mod 2 = 0 Then
                    beginbr = br        'Alternate the colours of the sections
                Else
                    beginbr = nbr
                End If

                ' Ring 2 reverses that pattern, with its first section pink and its second blue.
                If u = 2 Then       'Explicitly set the actual colours required in the second ring
                    Select Case i
                        Case 1  'Start with pink
                            beginbr = br
                        Case 2   'And blue
                            beginbr = nbr
                    End Select
                End If

                gr.FillPie(beginbr, KR, angle2, snag)
                angle2 = angle - 90
            Next i
        Next u

        gr.FillEllipse(br1, 0 - wid, 0 - wid, wid * 2, wid * 2) ' Fill the centre circle
        For u = 1 To 6
            r = (u - 1) * fac + wid   'recalculate r
            KR = New Rectangle(0 - r, 0 - r, r * 2, r * 2)
            gr.DrawEllipse(nc, KR)      'Draw the circle outlines
            bi = CInt(2 ^ (u - 1))
            For i = 1 To bi
                If u = 1 Then Exit For
                'Draw the lines that divide circles
                angle = CSng(((i - 1) / bi) * 360)
                rad = CSng(angle * Math.PI / 180)
                sinangle2 = CSng(Math.Sin(rad))
                cosangle2 = CSng(Math.Cos(rad))
                ' Each divider runs from the previous ring's radius out to this ring's, at an
                ' angle clockwise from 12 o'clock. Screen y grows downward, hence minus cos. For
                ' ring 3 at 90 degrees it runs from (52, 0) to (78, 0).
                gr.DrawLine(nc, sinangle2 * ((u - 2) * fac + wid), -(cosangle2 * ((u - 2) * fac + wid)), sinangle2 * ((u - 1) * fac + wid), -(cosangle2 * ((u - 1) * fac + wid)))
            Next i
        Next u
        'Draw outline for UNKNOWN
        For u = 0 To 10
            ' Eleven 1-pixel circles at radii 157 to 167 shade from white (255) to near black (255
            ' - 250 = 5). One more step would give a negative component, which FromArgb rejects.
            eyes = New SolidBrush(Color.FromArgb(255, 255 - u * 25, 255 - u * 25, 255 - u * 25))
            er = New Pen(eyes)
            egg = egg + 1
            KR = New Rectangle(0 - egg, 0 - egg, egg * 2, egg * 2)
            gr.DrawEllipse(er, KR)
        Next u
        ' The loop leaves egg at 167, and backing off to 166 lays the black edge over the
        ' second-outermost grey circle.
        egg = egg - 1
        'Reset the outline for unknown to black
        KR = New Rectangle(0 - egg, 0 - egg, egg * 2, egg * 2)
        ' With anti-aliasing off the edge is a hard 1-pixel line. The setting stays on for Itle,
        ' whose text follows TextRenderingHint instead.
        gr.SmoothingMode = SmoothingMode.None
        gr.DrawEllipse(Pens.Black, KR)
        Exit Sub
jim:
        MsgBox("B257", , "Error with circle symbol")
    End Sub

    Private Sub Itle(ByVal gw As Graphics)
        'Procedure to print text "2G Ancestors" on the screen
        Dim sMsg As String, egg, xa, ya As Single
        Dim x, y, tr, colf, gnt, tp As Integer
        Dim ze As Single
        Dim u, ueu As Integer
        Dim boro, ink As Brush
        Dim fnt1, fnt2 As Font
        Dim fam As FontFamily
        Dim S1 As SizeF

        sMsg = "Genealogy Charting"
        boro = New SolidBrush(Color.FromArgb(255, 0, 128, 0))   'green

        fam = FontFamily.GenericSansSerif
        fnt1 = New Font(fam, 60, FontStyle.Bold, GraphicsUnit.Pixel)
        On Error GoTo jam
        S1 = gw.MeasureString("2G Ancestors", fnt1)
        ' The pieces below are placed closer together than their measured widths, so the start
        ' sits just under half the full title width left of centre.
        ya = CSng(S1.Width * 0.975 / 2 * -1)             'Set the starting point to fix the required location of the string
        'The desired string is to be written as "2G Ancestors" in different font sizes and styles to create the effect required
        egg = S1.Height
        ' The "2" is drawn 0.1 of a line height lower and the "G" 0.1 higher than " Ancestors",
        ' which is centred vertically on the origin.
        xa = CSng(0.1 * egg)                                        'Offset

        'Now output the desired string 9 times, each offset by up to 1 pixel from the original location
        For u = 1 To 9
            ' The nine cases cover each x and y offset from -1 to 1 once, thickening every glyph
            ' by a pixel on each side.
            Select Case u
                Case 1
                    x = 1
                    y = 1
                Case 2
                    x = 0
                    y = 1
                Case 3
                    x = 1
                    y = 0
                Case 4
                    x = 0
                    y = 0
                Case 5
                    x = 1
                    y = -1
                Case 6
                    x = 0
                    y = -1
                Case 7
                    x = -1
                    y = 1
                Case 8
                    x = -1
                    y = 0
                Case 9
                    x = -1
                    y = -1
            End Select

            gw.DrawString("2", fnt1, boro, ya + x, (-egg / 2) + xa + y)       'Add a "2"
            S1 = gw.MeasureString("2", fnt1)
            ' Only 70% of the measured width is advanced, closing up the padding MeasureString
            ' adds around each glyph.
            ze = CSng((S1.Width * 0.7))
            ' Then add a smaller "G"
            fnt2 = New Font(fam, 48, FontStyle.Bold, GraphicsUnit.Pixel)
            gw.DrawString("G", fnt2, boro, ya + ze + x, (-egg / 2) - xa + y)
            S1 = gw.MeasureString("G", fnt2)
            '  the larger " Ancestors"
            ze = CSng(ze + S1.Width * 0.7)
            'Reset the font back to the larger size
            fnt1 = New Font(fam, 60, FontStyle.Bold, GraphicsUnit.Pixel)
            gw.DrawString(" Ancestors", fnt1, boro, ya + ze + x, (-egg / 2) + y)
        Next u
        'Now give the version and Company details, which is to be done in 3 lines
        fnt2 = New Font(fam, 11, FontStyle.Regular, GraphicsUnit.Pixel)
        S1 = gw.MeasureString("Version " & aver, fnt2)
        ya = CSng(S1.Width / 2 * -1)
        ' The version line sits 30 pixels below the centre, centred horizontally.
        gw.DrawString("Version " & aver, fnt2, boro, ya, 30.0!)     'Add the version number
        boro = New SolidBrush(Color.FromArgb(255, 200, 200, 0))
        ' Case 1 sets no sMsg, so the first line reuses "Genealogy Charting" from the start of
        ' this procedure. The three lines sit 110, 82 and 62 pixels above the centre.
        For ueu = 1 To 3
            Select Case ueu
                Case 1
                    gnt = 22
                    tp = -110
                Case 2
                    sMsg = "by"
                    gnt = 16
                    tp = -82
                Case 3
                    sMsg = "NORTHFIELD SOFTWARE"
                    gnt = 18
                    tp = -62
            End Select
            fnt2 = New Font(fam, CSng(gnt), FontStyle.Italic, GraphicsUnit.Pixel)
            S1 = gw.MeasureString(sMsg, fnt2)
            ya = CSng(S1.Width / 2 * -1)
            ' Passes 1 and 2 draw the darker brush 2 pixels right and down as a shadow. Pass 3
            ' draws yellow 1 pixel left and pass 4 draws it in place. tr is 0 on passes 1 and 2
            ' because pass 4 of each line resets it.
            For u = 1 To 4
                If u < 3 Then
                    colf = 2
                    ink = boro
                Else
                    colf = 0
                    If u = 1 Or u = 3 Then tr = 1 Else tr = 0
                    ink = Brushes.Yellow
                End If

                gw.DrawString(sMsg, fnt2, ink, ya + colf - tr, CSng(tp + colf))   'to give outline
            Next u
        Next ueu
        Exit Sub
jam:
        MsgBox("B923", , "Error with text")
    End Sub

End Class
