''' <summary>
''' Takes an activation code typed into four boxes and, if ANCEDENT.Juta accepts it, switches the
''' application into normal mode. Each box passes focus to the next once it holds two characters,
''' ending on the Accept button. Button1 rejects any box shorter than two characters, joins the four
''' texts and passes the result to Juta. On success it sets nord, changes the main form's menus and
''' closes. The att field counts attempts toward closing the form after repeated failures.
''' </summary>
Public Class GNIOM
    ''' <summary>
    ''' Counts Accept clicks on this form instance, including clicks stopped for incomplete entry.
    ''' </summary>
    Private att As Integer

    Private Sub GNIOM_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Txt1.Focus()
    End Sub

    Private Sub GNIOM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = "This page is where the Activation Codes are entered." & vbCrLf & _
    "When the correct Codes are entered and 'Accept' is clicked" & vbCrLf & _
    "the Application achieves Normal Mode status allowing users" & vbCrLf & _
    "to enter/edit/save their own data, and produce their own" & vbCrLf & _
    "Ancestor Charts." & vbCrLf & vbCrLf & _
    "If you haven't Registered and received your Codes, this" & vbCrLf & _
    "page is not appropriate. Instead, click on 'X' at top right" & vbCrLf & _
    "to close this page, then go to the Menu > User > Registration."
        Txt1.Text = ""
        Txt2.Text = ""
        Txt3.Text = ""
        Txt4.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        att = att + 1
        If Len(Txt1.Text) < 2 Then
            Call MgF()
            Exit Sub
        End If
        If Len(Txt2.Text) < 2 Then
            MgF()
            Exit Sub
        End If
        If Len(Txt3.Text) < 2 Then
            MgF()
            Exit Sub
        End If
        If Len(Txt4.Text) < 2 Then
            MgF()
            Exit Sub
        End If
        Dim ht As String
        ' Boxes are joined first to last with no separator, so AB, CD, EF, GH gives ABCDEFGH.
        ht = Txt1.Text & Txt2.Text & Txt3.Text & Txt4.Text
        If ANCEDENT.Juta(ht) Then
            nord = "Normal"
            MsgBox("This Application will now operate in Normal Mode" & vbCrLf & _
                "each time it is started.", MsgBoxStyle.OkOnly, "Activation Successful")
            ' The Registration and Activation items are hidden and disabled; New, Open and Save As
            ' are enabled, while Save stays disabled.
            ANCEDENT.RegistrationToolStripMenuItem.Enabled = False
            ANCEDENT.ActivationToolStripMenuItem.Enabled = False
            ANCEDENT.RegistrationToolStripMenuItem.Visible = False
            ANCEDENT.ActivationToolStripMenuItem.Visible = False
            ANCEDENT.Laode.Text = ""
            ANCEDENT.NewToolStripMenuItem.Enabled = True
            ANCEDENT.OpenToolStripMenuItem.Enabled = True
            ANCEDENT.SaveToolStripMenuItem.Enabled = False
            ANCEDENT.SaveAsToolStripMenuItem.Enabled = True
            Me.Close()
        Else
            Beep()
            MsgBox("Correct Activation Codes NOT entered.", MsgBoxStyle.OkOnly, "Activation attempt has FAILED")
            ' This is checked only after a full but wrong code. One incomplete click followed by
            ' two wrong codes gives att 3 here, so the form closes.
            If att > 2 Then
                Beep()
                MsgBox("Three failed attempts at activation have been made." & vbCrLf & vbCrLf & _
                    "Go to menu > User > Registration.", MsgBoxStyle.OkOnly, "The Activation Page will now close")
                ANCEDENT.ActivationToolStripMenuItem.Enabled = False
                Me.Close()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Exit Sub here leaves only MgF, so each caller needs its own Exit Sub to stop validation.
    ''' </summary>
    Private Sub MgF()
        Beep()
        MsgBox("Incomplete Code Entry", MsgBoxStyle.OkOnly, "Failed")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The move happens at two characters, which matches the minimum length that Button1_Click
    ''' checks.
    ''' </summary>
    Private Sub Txt1_TextChanged(sender As Object, e As EventArgs) Handles Txt1.TextChanged
        If Len(Txt1.Text) > 1 Then Txt2.Focus()
    End Sub

    Private Sub Txt2_TextChanged(sender As Object, e As EventArgs) Handles Txt2.TextChanged
        If Len(Txt2.Text) > 1 Then Txt3.Focus()
    End Sub

    Private Sub Txt3_TextChanged(sender As Object, e As EventArgs) Handles Txt3.TextChanged
        If Len(Txt3.Text) > 1 Then Txt4.Focus()
    End Sub

    Private Sub Txt4_TextChanged(sender As Object, e As EventArgs) Handles Txt4.TextChanged
        If Len(Txt4.Text) > 1 Then Button1.Focus()
    End Sub

End Class
