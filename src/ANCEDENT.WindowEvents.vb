' Handles the form's window events: activating or showing it puts focus on Tb101, showing may
' first open BGOUT and RDET as modal dialogs, and closing can be cancelled through Queri.
Partial Public Class ANCEDENT
    Inherits System.Windows.Forms.Form

    Private Sub ANCEDENT_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Tb101.Focus()
    End Sub

    Private Sub ANCEDENT_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The hint stays hidden while the dialogs are open and returns once they close.
        LaBxHint.Visible = False
        If bsho Then BGOUT.ShowDialog()
        If rsho Then RDET.ShowDialog()
        Tb101.Focus()
        ' Me.Close raises FormClosing, so the Queri check can still keep the form open.
        If rsho Then Me.Close()
        LaBxHint.Visible = True
    End Sub

    Private Sub ANCEDENT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Queri("close the Application") Then e.Cancel = True : Exit Sub
        If caltd Then
            ' A False result from Travx only warns and does not cancel closing.
            If Not (KORMAT.Travx()) Then
                MsgBox("Your Extra Colour selections may not have been saved.", , "ANCESTORS is closing down, BUT...")
            End If
        End If
    End Sub
End Class
