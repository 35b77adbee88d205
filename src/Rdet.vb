Public Class RDET


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' rsho is set False here and True on Cancel, and that value is kept after this dialog
        ' closes.
        rsho = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        rsho = True
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Dim pr As String = "Because you have not agreed to the Copyright Statement" + vbCrLf + _
        "the program will close." + vbCrLf + vbCrLf + "Details of the Ancestors software may be found at" + _
        vbCrLf + "www.family-tree-software.example"

        ' The message box is modal, so the dialog stays open until the user acknowledges it.
        MsgBox(pr, vbOKOnly, "Ancestors software closing down ...")
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub RDET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CoBx.Text = krid
    End Sub
End Class
