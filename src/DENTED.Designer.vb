<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DENTED
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DENTED))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Txe1 = New System.Windows.Forms.TextBox
        Me.Txe2 = New System.Windows.Forms.TextBox
        Me.Txe3 = New System.Windows.Forms.TextBox
        Me.Txe4 = New System.Windows.Forms.TextBox
        Me.Txe5 = New System.Windows.Forms.TextBox
        Me.Txe6 = New System.Windows.Forms.TextBox
        Me.Txe7 = New System.Windows.Forms.TextBox
        Me.Txe8 = New System.Windows.Forms.TextBox
        Me.Txe9 = New System.Windows.Forms.TextBox
        Me.Txe10 = New System.Windows.Forms.TextBox
        Me.Txe11 = New System.Windows.Forms.TextBox
        Me.Txe12 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(247, 274)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Txe1
        '
        Me.Txe1.Location = New System.Drawing.Point(3, 3)
        Me.Txe1.MaxLength = 60
        Me.Txe1.Multiline = True
        Me.Txe1.Name = "Txe1"
        Me.Txe1.Size = New System.Drawing.Size(400, 20)
        Me.Txe1.TabIndex = 1
        '
        'Txe2
        '
        Me.Txe2.Location = New System.Drawing.Point(3, 24)
        Me.Txe2.MaxLength = 60
        Me.Txe2.Name = "Txe2"
        Me.Txe2.Size = New System.Drawing.Size(400, 20)
        Me.Txe2.TabIndex = 2
        '
        'Txe3
        '
        Me.Txe3.Location = New System.Drawing.Point(3, 45)
        Me.Txe3.MaxLength = 60
        Me.Txe3.Name = "Txe3"
        Me.Txe3.Size = New System.Drawing.Size(400, 20)
        Me.Txe3.TabIndex = 3
        '
        'Txe4
        '
        Me.Txe4.Location = New System.Drawing.Point(3, 66)
        Me.Txe4.MaxLength = 60
        Me.Txe4.Name = "Txe4"
        Me.Txe4.Size = New System.Drawing.Size(400, 20)
        Me.Txe4.TabIndex = 4
        '
        'Txe5
        '
        Me.Txe5.Location = New System.Drawing.Point(3, 87)
        Me.Txe5.MaxLength = 40
        Me.Txe5.Multiline = True
        Me.Txe5.Name = "Txe5"
        Me.Txe5.Size = New System.Drawing.Size(400, 20)
        Me.Txe5.TabIndex = 5
        '
        'Txe6
        '
        Me.Txe6.Location = New System.Drawing.Point(3, 108)
        Me.Txe6.MaxLength = 40
        Me.Txe6.Multiline = True
        Me.Txe6.Name = "Txe6"
        Me.Txe6.Size = New System.Drawing.Size(400, 20)
        Me.Txe6.TabIndex = 6
        '
        'Txe7
        '
        Me.Txe7.Location = New System.Drawing.Point(3, 129)
        Me.Txe7.MaxLength = 40
        Me.Txe7.Multiline = True
        Me.Txe7.Name = "Txe7"
        Me.Txe7.Size = New System.Drawing.Size(400, 20)
        Me.Txe7.TabIndex = 7
        '
        'Txe8
        '
        Me.Txe8.Location = New System.Drawing.Point(3, 150)
        Me.Txe8.MaxLength = 40
        Me.Txe8.Multiline = True
        Me.Txe8.Name = "Txe8"
        Me.Txe8.Size = New System.Drawing.Size(400, 20)
        Me.Txe8.TabIndex = 8
        '
        'Txe9
        '
        Me.Txe9.Location = New System.Drawing.Point(3, 171)
        Me.Txe9.MaxLength = 40
        Me.Txe9.Multiline = True
        Me.Txe9.Name = "Txe9"
        Me.Txe9.Size = New System.Drawing.Size(400, 20)
        Me.Txe9.TabIndex = 9
        '
        'Txe10
        '
        Me.Txe10.Location = New System.Drawing.Point(3, 192)
        Me.Txe10.MaxLength = 40
        Me.Txe10.Multiline = True
        Me.Txe10.Name = "Txe10"
        Me.Txe10.Size = New System.Drawing.Size(400, 20)
        Me.Txe10.TabIndex = 10
        '
        'Txe11
        '
        Me.Txe11.Location = New System.Drawing.Point(3, 213)
        Me.Txe11.MaxLength = 40
        Me.Txe11.Multiline = True
        Me.Txe11.Name = "Txe11"
        Me.Txe11.Size = New System.Drawing.Size(400, 20)
        Me.Txe11.TabIndex = 11
        '
        'Txe12
        '
        Me.Txe12.Location = New System.Drawing.Point(3, 234)
        Me.Txe12.MaxLength = 40
        Me.Txe12.Multiline = True
        Me.Txe12.Name = "Txe12"
        Me.Txe12.Size = New System.Drawing.Size(400, 20)
        Me.Txe12.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(5, 269)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 28)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "NOTE: For Subject(s) of Chart" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "blank lines are permitte" & _
            "d."
        '
        'DENTED
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(405, 315)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txe12)
        Me.Controls.Add(Me.Txe11)
        Me.Controls.Add(Me.Txe10)
        Me.Controls.Add(Me.Txe9)
        Me.Controls.Add(Me.Txe8)
        Me.Controls.Add(Me.Txe7)
        Me.Controls.Add(Me.Txe6)
        Me.Controls.Add(Me.Txe5)
        Me.Controls.Add(Me.Txe4)
        Me.Controls.Add(Me.Txe3)
        Me.Controls.Add(Me.Txe2)
        Me.Controls.Add(Me.Txe1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(250, 500)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DENTED"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Data Entry/Edit"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Txe1 As System.Windows.Forms.TextBox
    Friend WithEvents Txe2 As System.Windows.Forms.TextBox
    Friend WithEvents Txe3 As System.Windows.Forms.TextBox
    Friend WithEvents Txe4 As System.Windows.Forms.TextBox
    Friend WithEvents Txe5 As System.Windows.Forms.TextBox
    Friend WithEvents Txe6 As System.Windows.Forms.TextBox
    Friend WithEvents Txe7 As System.Windows.Forms.TextBox
    Friend WithEvents Txe8 As System.Windows.Forms.TextBox
    Friend WithEvents Txe9 As System.Windows.Forms.TextBox
    Friend WithEvents Txe10 As System.Windows.Forms.TextBox
    Friend WithEvents Txe11 As System.Windows.Forms.TextBox
    Friend WithEvents Txe12 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
