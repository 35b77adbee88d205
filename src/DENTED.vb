''' <summary>
''' Edits one slash-separated text value, ee, in a dialog whose layout depends on bx. When bx is
''' "101", twelve boxes of up to 30 typed characters each hold up to twelve fields; otherwise four
''' boxes of up to 60 hold up to four fields, and the title names a sex and generation read from bx.
''' Activation splits ee into the boxes once per showing, OK joins the boxes back into ee, and
''' Cancel leaves ee as loaded. Any text change sets the shared flag nas, and honas keeps its
''' earlier value so Cancel can put it back.
''' </summary>
Public Class DENTED
    ''' <summary>
    ''' Value of nas before this showing filled its boxes; filling and clearing the boxes raise
    ''' TextChanged and set nas, so Cancel restores from here.
    ''' </summary>
    Dim honas As Boolean
    ''' <summary>
    ''' True while the dialog is showing and already filled; FormClosed clears it.
    ''' </summary>
    Dim shwn As Boolean
    Private Sub DENTED_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starts in the four-box, 60-character layout; only Ubj switches to twelve boxes.
        Viz5to12(False)
        Cha1to12(60)
    End Sub
    Private Sub DENTED_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error GoTo L5
        ' Activated comes again whenever the user returns from another window. The boxes are
        ' filled, and nas taken, only at the first activation of each showing.
        If shwn Then Exit Sub
        shwn = True
        ' Taken before the boxes are filled below, because each fill fires TextChanged and sets
        ' nas to True.
        honas = nas
        Dim x, y As Integer
        Dim cce, aa, ngen As String
        Dim le As Integer
        Dim s2 As String
        Dim bcjk As Integer = 0
        ' Third character of bx gives the sex: an odd digit is Male, an even digit is Female, and
        ' anything else leaves it out of the title.
        aa = Mid(bx, 3, 1)
        If bx = "101" Then
            Me.Size = New Size(411, 340)
            Me.Location = New Point(3, 300)
            Me.Text = "Data Entry/Edit - Subject(s) of Chart"
            Label1.Visible = True
            Ubj()
        Else
            Me.Size = New Size(411, 165)
            Me.Location = New Point(252, 502)
            Label1.Visible = False
            Select Case aa
                Case "1", "3", "5", "7", "9"
                    s2 = "Male"
                Case "0", "2", "4", "6", "8"
                    s2 = "Female"
                Case Else
                    s2 = ""
            End Select
            ' First character gives the generation, so bx "301" gives the title "Data Entry/Edit -
            ' Male Grandparent".
            cce = Mid(bx, 1, 1)
            Select Case cce
                Case "2"
                    ngen = " Parent"
                Case "3"
                    ngen = " Grandparent"
                Case "4"
                    ngen = " G-Grandparent"
                Case "5"
                    ngen = " G-G-Grandparent"
                Case "6"
                    ngen = " G-G-G-Grandparent"
                Case Else
                    ngen = ""
            End Select
            Me.Text = "Data Entry/Edit - " & s2 & ngen
            ee = Trim(ee)
            le = Len(ee)
            Txe1.Text = ""
            Txe2.Text = ""
            Txe3.Text = ""
            Txe4.Text = ""
            ' Runs one pass, since bcjk stays 0, and each step leaves with Exit Do. Up to four
            ' fields are cut at slashes: "A/B" gives A and B, while with "A/" the next field would
            ' start at 3, past length 2, so Txe2 stays empty. Text after a fourth slash is not
            ' shown.
            Do
                x = 1
                y = InStr(x, ee, "/")
                If y = 0 Then
                    Txe1.Text = ee
                    Exit Do
                End If
                Txe1.Text = Mid(ee, x, y - x)
                x = y + 1
                y = InStr(x, ee, "/")
                If y = 0 Then
                    If x > le Then Exit Do
                    Txe2.Text = Mid(ee, x, le + 1 - x)
                    Exit Do
                End If
                Txe2.Text = Mid(ee, x, y - x)
                x = y + 1
                y = InStr(x, ee, "/")
                If y = 0 Then
                    If x > le Then Exit Do
                    Txe3.Text = Mid(ee, x, le + 1 - x)
                    Exit Do
                End If
                Txe3.Text = Mid(ee, x, y - x)
                x = y + 1
                y = InStr(x, ee, "/")
                If y = 0 Then
                    If x > le Then Exit Do
                    Txe4.Text = Mid(ee, x, le + 1 - x)
                    Exit Do
                End If
                Txe4.Text = Mid(ee, x, y - x)
            Loop While bcjk <> 0
        End If

        Txe1.Focus()
        Exit Sub
' Any runtime error while filling ends here with a message; the boxes keep what was already set.
L5:     MsgBox("D132", , "Error")
    End Sub
    Private Sub DENTED_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Lets the next showing refill the boxes from ee and take nas again.
        shwn = False
    End Sub
    ''' <summary>
    ''' Empties the boxes before closing and before Ubj fills them; in subject mode it also returns
    ''' to the four-box, 60-character layout that Load sets.
    ''' </summary>
    Private Sub MTbxs()
        Txe1.Text = ""
        Txe2.Text = ""
        Txe3.Text = ""
        Txe4.Text = ""
        If bx = "101" Then
            Viz5to12(False)
            Cha1to12(60)
            Txe5.Text = ""
            Txe6.Text = ""
            Txe7.Text = ""
            Txe8.Text = ""
            Txe9.Text = ""
            Txe10.Text = ""
            Txe11.Text = ""
            Txe12.Text = ""
        End If
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim x As Integer

        ' Trimming first makes a box holding only spaces count as empty in the packing below and
        ' in SubjOK.
        Txe1.Text = Trim(Txe1.Text)
        Txe2.Text = Trim(Txe2.Text)
        Txe3.Text = Trim(Txe3.Text)
        Txe4.Text = Trim(Txe4.Text)
        If bx = "101" Then
            SubjOK()
        Else
            ' Four passes, with x running 1 to 4, each move every value up one box into an empty
            ' box, closing gaps while keeping order: blank, blank, blank, D ends with D in Txe1
            ' after three passes.
            Do
                x += 1
                If Txe1.Text = "" Then
                    Txe1.Text = Txe2.Text
                    Txe2.Text = ""
                End If
                If Txe2.Text = "" Then
                    Txe2.Text = Txe3.Text
                    Txe3.Text = ""
                End If
                If Txe3.Text = "" Then
                    Txe3.Text = Txe4.Text
                    Txe4.Text = ""
                End If
            Loop While x <= 3
            ' After packing, the first empty box ends the list, so A, blank, C joins to "A/C", and
            ' all-blank boxes give an empty ee.
            If Txe1.Text = "" Then
                ee = ""
            Else
                ee = Txe1.Text
                If Txe2.Text = "" Then GoTo L0
                ee = ee & "/" & Txe2.Text
                If Txe3.Text = "" Then GoTo L0
                ee = ee & "/" & Txe3.Text
                If Txe4.Text = "" Then GoTo L0
                ee = ee & "/" & Txe4.Text
            End If
        End If
' Reached by GoTo as soon as a box is empty, and after SubjOK in subject mode.
L0:     MTbxs()
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        MTbxs()
        ' Typing and the clearing in MTbxs set nas, so the value from before this showing is put
        ' back; ee is left as loaded.
        nas = honas
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Splits ee into up to twelve boxes; unlike the four-box split, an empty field between slashes
    ''' keeps its place, so "A//C" fills A, blank, C.
    ''' </summary>
    Private Sub Ubj()
        Dim x, y, cr, le As Integer
        Dim mcc As Integer = 30
        Dim s3 As String
        On Error GoTo L0
        MTbxs()
        Viz5to12(True)
        ' MaxLength limits only typing, so a loaded line longer than 30 characters still shows in
        ' full, and ee is not cut: Cancel hands it back whole.
        Cha1to12(mcc)
        ee = Trim(ee)
        le = Len(ee)
        cr = 1

        x = 1
        ' Stops after twelve fields, at the last field, or when the cursor passes the end, so a
        ' trailing slash adds no empty field. An empty ee makes one pass that leaves Txe1 empty.
        Do
            y = InStr(cr, ee, "/")
            If y = 0 Then
                s3 = Mid(ee, cr, le - cr + 1)
            Else
                s3 = Mid(ee, cr, y - cr)
            End If
            Select Case x
                Case 1
                    Txe1.Text = s3
                Case 2
                    Txe2.Text = s3
                Case 3
                    Txe3.Text = s3
                Case 4
                    Txe4.Text = s3
                Case 5
                    Txe5.Text = s3
                Case 6
                    Txe6.Text = s3
                Case 7
                    Txe7.Text = s3
                Case 8
                    Txe8.Text = s3
                Case 9
                    Txe9.Text = s3
                Case 10
                    Txe10.Text = s3
                Case 11
                    Txe11.Text = s3
                Case 12
                    Txe12.Text = s3
            End Select
            If y = 0 Then Exit Do
            cr = y + 1
            x += 1
        Loop While x <= 12 And cr <= le

        Txe1.Focus()

        Exit Sub
L0:     MsgBox("D321", , "Error with editor set up")
    End Sub
    ''' <summary>
    ''' Rebuilds ee from all twelve boxes, each followed by a slash, so inner empty fields keep
    ''' their places, then strips the trailing slashes.
    ''' </summary>
    Private Sub SubjOK()
        Dim x, lenee As Integer
        Dim acc(7) As String
        On Error GoTo L0
        Txe5.Text = Trim(Txe5.Text)
        Txe6.Text = Trim(Txe6.Text)
        Txe7.Text = Trim(Txe7.Text)
        Txe8.Text = Trim(Txe8.Text)
        Txe9.Text = Trim(Txe9.Text)
        Txe10.Text = Trim(Txe10.Text)
        Txe11.Text = Trim(Txe11.Text)
        Txe12.Text = Trim(Txe12.Text)

        acc(0) = Txe1.Text
        acc(1) = "/"
        acc(2) = Txe2.Text
        acc(3) = "/"
        acc(4) = Txe3.Text
        acc(5) = "/"
        acc(6) = Txe4.Text
        acc(7) = "/"
        ee = Join(acc, "")
        ' The array is resized for each group of fields, with the text joined so far carried in
        ' slot 0.
        ReDim acc(8)
        acc(0) = ee
        acc(1) = Txe5.Text
        acc(2) = "/"
        acc(3) = Txe6.Text
        acc(4) = "/"
        acc(5) = Txe7.Text
        acc(6) = "/"
        acc(7) = Txe8.Text
        acc(8) = "/"
        ee = Join(acc, "")
        ReDim Preserve acc(6)
        acc(0) = ee
        acc(1) = Txe9.Text
        acc(2) = "/"
        acc(3) = Txe10.Text
        acc(4) = "/"
        acc(5) = Txe11.Text
        acc(6) = "/"
        ee = Join(acc, "")
        ee = ee & Txe12.Text & "/"

        lenee = Len(ee)
        x = 1
        ' At most twelve slashes can trail, when all boxes are empty, so twelve passes suffice. A,
        ' B and ten blanks give "A/B//////////", cut back to "A/B"; all blanks end as "".
        Do
            If ee = "" Then Exit Sub
            If Mid(ee, lenee, 1) <> "/" Then Exit Sub
            lenee -= 1
            ee = Mid(ee, 1, lenee)
            x += 1
        Loop While x <= 12

        Exit Sub
L0:     MsgBox("D132", , "Error with text formatting")
    End Sub
    ''' <summary>
    ''' Shows or hides boxes 5 to 12, which only subject mode uses.
    ''' </summary>
    Private Sub Viz5to12(ByVal tf As Boolean)
        Txe5.Visible = tf
        Txe6.Visible = tf
        Txe7.Visible = tf
        Txe8.Visible = tf
        Txe9.Visible = tf
        Txe10.Visible = tf
        Txe11.Visible = tf
        Txe12.Visible = tf
    End Sub
    ''' <summary>
    ''' Sets the typing limit of all twelve boxes: 30 in subject mode and 60 otherwise.
    ''' </summary>
    Private Sub Cha1to12(ByVal le As Integer)
        Txe1.MaxLength = le
        Txe2.MaxLength = le
        Txe3.MaxLength = le
        Txe4.MaxLength = le
        Txe5.MaxLength = le
        Txe6.MaxLength = le
        Txe7.MaxLength = le
        Txe8.MaxLength = le
        Txe9.MaxLength = le
        Txe10.MaxLength = le
        Txe11.MaxLength = le
        Txe12.MaxLength = le
    End Sub

    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txe12.KeyPress, Txe9.KeyPress, Txe8.KeyPress, Txe7.KeyPress, Txe6.KeyPress, Txe5.KeyPress, Txe4.KeyPress, Txe3.KeyPress, Txe2.KeyPress, Txe11.KeyPress, Txe10.KeyPress, Txe1.KeyPress
        ' Slash is the field separator, so a typed slash is refused with a beep by replacing it
        ' with a null character.
        Select Case e.KeyChar
            Case "/"
                Beep()
                e.KeyChar = Chr(0)
        End Select
    End Sub
    Private Sub TextBoxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txe12.TextChanged, Txe9.TextChanged, Txe8.TextChanged, Txe7.TextChanged, Txe6.TextChanged, Txe5.TextChanged, Txe4.TextChanged, Txe3.TextChanged, Txe2.TextChanged, Txe11.TextChanged, Txe10.TextChanged, Txe1.TextChanged
        ' Any change marks the data as changed, including changes made by code when filling or
        ' clearing.
        nas = True
    End Sub
End Class
