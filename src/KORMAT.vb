''' <summary>
''' A colour-editing form for six picture-box rows, each showing six squares, of which only the last
''' three can be changed. On load it copies slots 3 to 5 of ko into hoko, so that Cancel can put
''' them back and recompute mxco; OK instead passes altd on to caltd. UpCul renders a row by setting
''' kflag to 2 and calling DrawToBitmap, so the Paint handler draws the squares into the row's
''' cached bitmap. Mouse handlers read that bitmap for RGB tooltips and open a ColorDialog to change
''' a square. Troax loads slots 3 to 5 from EXTRACOL.txt line by line through Par2ko, and Travx
''' writes them back in the order Par2ko expects.
''' </summary>
Public Class KORMAT
    ''' <summary>
    ''' Set once a colour has been picked in this session; decides whether Cancel restores the
    ''' snapshot and whether OK sets caltd.
    ''' </summary>
    Dim altd As Boolean
    ''' <summary>
    ''' Snapshot indexed hoko(row, slot minus 3, component), so index 0 here matches slot 3 in ko.
    ''' </summary>
    Dim hoko(5, 2, 2) As Integer
    Private Sub KORMAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xa, xb, xc As Integer


        Dim siz = New Size(250, 50)
        Location = siz

        Label1.Text = "Click any of the LAST 3 Colour Squares in each row to change." & vbCrLf & _
                      "If a black X occurs in one of the squares it means that no colour" & vbCrLf & _
                      "has been selected yet." & vbCrLf & _
                      "Note that the first 3 colours in each row are the Standard Colours" & vbCrLf & "which are fixed."
        ' Each bitmap is 106x21, which just holds the gray outline that Paint draws from 0,0 to
        ' 105,20.
        For xa = 0 To 5
            cobm(xa) = New Bitmap(106, 21)
        Next
        For xa = 0 To 5
            UpCul(xa)
        Next
        'alwayz backup - in effect, these are on External, Manufactured Colours
        For xa = 0 To 5
            For xb = 0 To 2
                For xc = 0 To 2
                    ' Only slots 3 to 5 are copied, so Cancel can restore only those.
                    hoko(xa, xb, xc) = ko(xa, xb + 3, xc)
                Next
            Next
        Next
        altd = False
        klc += 1
    End Sub
    ''' <summary>
    ''' The row index picks the picture box by a Select, because the handlers share one routine and
    ''' the box is held as a late-bound Object.
    ''' </summary>
    Sub UpCul(ByVal pb As Integer)
        Dim pbo As Object = PB0
        Select Case pb
            Case 0
                pbo = PB0
            Case 1
                pbo = PB1
            Case 2
                pbo = PB2
            Case 3
                pbo = PB3
            Case 4
                pbo = PB4
            Case 5
                pbo = PB5
        End Select
        ' DrawToBitmap raises the Paint handler while kflag is 2, so the squares are drawn into
        ' cobm(pb) within cotarg. Paint resets kflag to 0 on exit, so ordinary repaints draw
        ' nothing over the Image.
        kflag = 1
        pbo.Image = cobm(pb)
        kflag = 2
        pbo.DrawToBitmap(cobm(pb), cotarg)
        kflag = 1
        cobm(pb) = pbo.Image
    End Sub
    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        ' OK keeps the edited ko values and only reports whether anything changed.
        If altd Then caltd = True
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub CmdCncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCncl.Click
        Dim klb, pb, xc As Integer
        ' Runs slot 5 down to 3. A restored slot with a negative component is reset to -1 and mxco
        ' is set one below it. If slots 5 and 4 are both empty, mxco ends at 3; if none is empty,
        ' mxco is left as it was.
        If altd Then
            For pb = 0 To 5
                For klb = 2 To 0 Step -1
                    For xc = 0 To 2
                        ko(pb, klb + 3, xc) = hoko(pb, klb, xc)
                    Next
                    If ko(pb, klb + 3, 0) < 0 Or ko(pb, klb + 3, 1) < 0 Or _
                       ko(pb, klb + 3, 2) < 0 Then
                        mxco(pb) = klb + 3 - 1
                        For xc = 0 To 2
                            ko(pb, klb + 3, xc) = -1
                        Next xc
                    End If
                Next klb
            Next pb
            For pb = 0 To 5
                UpCul(pb)
            Next pb
        End If
        altd = False
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub PictureBoxes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB0.MouseMove, PB1.MouseMove, PB2.MouseMove, PB3.MouseMove, PB4.MouseMove, PB5.MouseMove
        Dim sxrgb, lg, klb, klbx As Integer
        Dim pb0clr As Color
        Dim tss As String

        tss = ""
        sxrgb = e.Location.X
        lg = e.Location.Y
        ' Only y from 3 to 17 lies inside a square. The x ranges below are the 15-pixel squares
        ' Paint fills at 3, 20, 37, 54, 71 and 88, with 2-pixel gaps between them.
        If lg < 3 Or lg > 17 Then
            tss = ""
        Else
            ' The row comes from the third character of the control name, so "PB4" gives 4.
            klb = Val(Mid(sender.name.ToString, 3, 1))

            Select Case sxrgb
                Case 3 To 17
                    klbx = 0
                Case 20 To 34
                    klbx = 1
                Case 37 To 51
                    klbx = 2
                Case 54 To 68
                    klbx = 3
                Case 71 To 85
                    klbx = 4
                Case 88 To 102
                    klbx = 5
                Case Else
                    klbx = -1
            End Select
            If klbx = -1 Then
                tss = ""
            Else
                ' The pixel is read from the cached bitmap, which UpCul keeps in step with the
                ' drawn squares.
                pb0clr = cobm(klb).GetPixel(sxrgb, lg)
                tss = pb0clr.R.ToString & "," & pb0clr.G.ToString & "," & pb0clr.B.ToString

                ' A square beyond mxco shows the black X, so the RGB text is replaced. With mxco
                ' at 3, hovering x 71 to 85 gives this message.
                If mxco(klb) < klbx Then tss = "No colour selected yet"

            End If
        End If
        TT0.SetToolTip(sender, tss)
    End Sub

    Private Sub PictureBoxes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB0.MouseUp, PB1.MouseUp, PB2.MouseUp, PB3.MouseUp, PB4.MouseUp, PB5.MouseUp
        ' Any runtime error in this handler jumps to Trubok.
        On Error GoTo Trubok
        Dim klb, klbx, rslt, xr, xg, xb, sxrgb As Integer

        klb = Val(Mid(sender.name.ToString, 3, 1))
        'need to ascertain which PB and box is involved
        sxrgb = (e.Location.X)

        Select Case sxrgb
            ' The first three squares return at once, so they are never edited.
            Case 3 To 17 : klbx = 0 : Exit Sub
            Case 20 To 34 : klbx = 1 : Exit Sub
            Case 37 To 51 : klbx = 2 : Exit Sub
            Case 54 To 68 : klbx = 3
            Case 71 To 85 : klbx = 4
            Case 88 To 102 : klbx = 5
            Case Else
                Exit Sub
        End Select

        rslt = ColorDialog1.ShowDialog()

        If rslt = System.Windows.Forms.DialogResult.OK Then
            xr = ColorDialog1.Color.R
            xg = ColorDialog1.Color.G
            xb = ColorDialog1.Color.B
        Else
            Exit Sub
        End If

        ' A click beyond mxco fills the next free slot, not the clicked one. With mxco at 3, a
        ' click on slot 5 stores into slot 4 and raises mxco to 4.
        If klbx > mxco(klb) Then
            mxco(klb) += 1
            ko(klb, mxco(klb), 0) = xr
            ko(klb, mxco(klb), 1) = xg
            ko(klb, mxco(klb), 2) = xb
        Else
            ko(klb, klbx, 0) = xr
            ko(klb, klbx, 1) = xg
            ko(klb, klbx, 2) = xb
        End If
        UpCul(klb)
        altd = True
        ' Stops the success path from falling through into the error message.
        Exit Sub
Trubok:
        MsgBox("K437", MsgBoxStyle.OkOnly, "Error - selected colour not utilised")
    End Sub
    Private Sub PictureBoxes_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB0.Paint, PB1.Paint, PB2.Paint, PB3.Paint, PB4.Paint, PB5.Paint
        Dim xc, klb, x As Integer
        Dim graph As Graphics = e.Graphics
        ' kobra is indexed by slot and stays Nothing for slots above mxco or slots found negative,
        ' so only created brushes are disposed at the end.
        Dim kobra(5) As Brush

        klb = Val(Mid(sender.name.ToString, 3, 1))
        ' Runs from slot 5 down. A slot with any negative component is cleared to -1 and mxco
        ' drops below it, and the loop goes on so the slots below still get their brushes. Slots
        ' above mxco get no brush.
        For xc = 5 To 0 Step -1
            If mxco(klb) >= xc Then
                If ko(klb, xc, 0) < 0 Or ko(klb, xc, 1) < 0 Or ko(klb, xc, 2) < 0 Then
                    mxco(klb) = xc - 1
                    For x = 0 To 2
                        ko(klb, xc, x) = -1
                    Next x
                Else
                    kobra(xc) = New SolidBrush(Color.FromArgb(255, ko(klb, xc, 0), ko(klb, xc, 1), ko(klb, xc, 2)))
                End If
            End If
        Next
        ' Only kflag 2, set by UpCul around DrawToBitmap, draws anything.
        Select Case kflag
            'caall direct from app creation of KORMAT
            Case 0
                'LoadCall = 0 so paint only from INV()
            Case 1
                'control call - so paint only from cobm(klb)
            Case 2
                'UpCul generated
                graph.DrawRectangle(Pens.Gray, 0, 0, 105, 20)

                graph.FillRectangle(kobra(0), 3, 3, 15, 15)
                graph.FillRectangle(kobra(1), 20, 3, 15, 15)
                graph.FillRectangle(kobra(2), 37, 3, 15, 15)
                ' Slots 3 to 5 get a colour only when mxco reaches them; otherwise an outlined
                ' black X is drawn over the same 15-pixel area.
                If mxco(klb) > 2 Then
                    graph.FillRectangle(kobra(3), 54, 3, 15, 15)
                Else
                    graph.DrawRectangle(Pens.Black, 54, 3, 14, 14)
                    graph.DrawLine(Pens.Black, 54, 17, 68, 3)
                    graph.DrawLine(Pens.Black, 54, 3, 68, 17)
                End If
                If mxco(klb) > 3 Then
                    graph.FillRectangle(kobra(4), 71, 3, 15, 15)
                Else
                    graph.DrawRectangle(Pens.Black, 71, 3, 14, 14)
                    graph.DrawLine(Pens.Black, 71, 17, 85, 3)
                    graph.DrawLine(Pens.Black, 71, 3, 85, 17)
                End If
                If mxco(klb) > 4 Then
                    graph.FillRectangle(kobra(5), 88, 3, 15, 15)
                Else
                    graph.DrawRectangle(Pens.Black, 88, 3, 14, 14)
                    graph.DrawLine(Pens.Black, 88, 17, 102, 3)
                    graph.DrawLine(Pens.Black, 88, 3, 102, 17)
                End If
        End Select
        For xc = 0 To 5
            If kobra(xc) IsNot Nothing Then kobra(xc).Dispose()
        Next
        ' Cleared after every paint, so a later repaint draws nothing unless UpCul sets 2 again.
        kflag = 0
    End Sub


    ''' <summary>
    ''' Parses one "r,g,b" line. ndx is the 1-based count of data lines; rejected input returns
    ''' False.
    ''' </summary>
    Private Function Par2ko(ByVal ndx As Integer, ByVal sk As String) As Boolean
        Dim xa, klb, kjy, k1ix As Integer
        Dim bjj(2) As Integer
        Dim ph1(2) As String
        Dim xb As Integer

        On Error GoTo RukoErr

        xb = Len(sk)
        If xb < 5 Then Exit Function

        ' The added trailing comma lets the third field end at a comma like the first two.
        sk = sk & ","
        klb = 1

        For xa = 0 To 2
            kjy = InStr(klb, sk, ",")
            If kjy = 0 Then Exit Function
            ph1(xa) = Mid(sk, klb, kjy - klb)
            bjj(xa) = Val(ph1(xa))
            ' Values from -1 to 255 are accepted, and -1 is the empty-slot value used elsewhere.
            ' Val gives 0 for non-numeric text.
            If bjj(xa) < -1 Then Exit Function
            If bjj(xa) > 255 Then Exit Function
            klb = kjy + 1
        Next
        ' This reverses Travx's order of slots outer and rows inner. For example, ndx 8 gives row
        ' 1, slot 4, and ndx 19 gives slot 6, which is rejected.
        k1ix = (ndx - 1) Mod 6
        klb = ((ndx - 1) \ 6) + 3
        If k1ix < 0 Or k1ix > 5 Or klb < 0 Or klb > 5 Then Exit Function
        For xa = 0 To 2
            ko(k1ix, klb, xa) = bjj(xa)
        Next
        ' mxco moves only for a full colour. Since slot 3 lines come before slots 4 and 5, the
        ' last valid slot in a row wins.
        If bjj(0) >= 0 And bjj(1) >= 0 And bjj(2) >= 0 Then mxco(k1ix) = klb


        Return True
RukoErr:
        ' After the message the function ends and returns False.
        MsgBox("K719", MsgBoxStyle.OkOnly, "Error reading colour data lines")
    End Function
    Public Function Troax() As Boolean
        Dim portps, sk1 As String
        Dim kokt, port, xa As Integer
        On Error GoTo RukoErr

        ' A missing file returns False without a message.
        If Not System.IO.File.Exists(xedir & "\" & "EXTRACOL.txt") Then Exit Function
        port = FreeFile()
        FileOpen(port, xedir & "\" & "EXTRACOL.txt", OpenMode.Input)

        While Not EOF(port)
            portps = LineInput(port)
            portps = Trim(portps)
            sk1 = Mid(portps, 1, 1)
            Select Case sk1
                ' Only lines starting with a minus sign or a digit are data, so the four header
                ' lines Travx writes are skipped without advancing xa.
                Case "-", "0" To "9"
                    xa += 1
                    If Not Par2ko(xa, portps) Then kokt += 1
            End Select

            ' Reading stops after a 19th data line, which Par2ko rejects, or after seven rejected
            ' lines.
            If xa > 18 Then Exit While
            If kokt > 6 Then Exit While
        End While
        FileClose(port)
        Return True
RukoErr:
        MsgBox("K296", MsgBoxStyle.OkOnly, "Unable to read Colours File")
    End Function
    Public Function Travx() As Boolean
        On Error GoTo RukoErr
        Dim klb, xa, port As Integer
        port = FreeFile()
        FileOpen(port, xedir & "\" & "EXTRACOL.txt", OpenMode.Output)

        ' Four header lines precede the data; Troax skips them because none starts with a digit or
        ' minus sign.
        PrintLine(port, "Extra Colours for ANCESTOR Charts")
        PrintLine(port, "Avoid manual edits to this ASCII/ANSI text file")
        PrintLine(port, "This file needs to be in same Directory as EXE file")
        PrintLine(port, "All colours defined are SOLID hence only RGB values recorded")

        For klb = 3 To 5
            For xa = 0 To 5
                ' Eighteen lines in slot-major order. An empty slot is written as -1,-1,-1, which
                ' Par2ko reads back as empty.
                PrintLine(port, Format(ko(xa, klb, 0), "0") & "," & Format(ko(xa, klb, 1), "0") & "," & Format(ko(xa, klb, 2), "0"))
            Next
        Next
        FileClose(port)
        MsgBox("Filename " & xedir & "\" & "EXTRACOL.txt", MsgBoxStyle.OkOnly, "Extra Colours File saved successfully")
        Return True
RukoErr:
        ' The file is closed here as well, since an error can jump past the normal FileClose.
        FileClose(port)
        MsgBox("K291", MsgBoxStyle.OkOnly, "Error Saving Extra Colours File")

    End Function
End Class
