Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.My.MyProject.Forms.ANCEDENT
        End Sub
    End Class
End Namespace
