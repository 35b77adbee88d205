<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KORMAT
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KORMAT))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PB0 = New System.Windows.Forms.PictureBox()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.PB2 = New System.Windows.Forms.PictureBox()
        Me.PB3 = New System.Windows.Forms.PictureBox()
        Me.PB4 = New System.Windows.Forms.PictureBox()
        Me.PB5 = New System.Windows.Forms.PictureBox()
        Me.LaK0 = New System.Windows.Forms.Label()
        Me.LaK1 = New System.Windows.Forms.Label()
        Me.LaK2 = New System.Windows.Forms.Label()
        Me.LaK3 = New System.Windows.Forms.Label()
        Me.LaK4 = New System.Windows.Forms.Label()
        Me.LaK5 = New System.Windows.Forms.Label()
        Me.TT0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdCncl = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.PB0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Click on any of ..."
        '
        'CmdOK
        '
        Me.CmdOK.Location = New System.Drawing.Point(82, 364)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(82, 33)
        Me.CmdOK.TabIndex = 1
        Me.CmdOK.Text = "OK"
        Me.CmdOK.UseVisualStyleBackColor = True
        '
        'PB0
        '
        Me.PB0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PB0.Location = New System.Drawing.Point(200, 150)
        Me.PB0.Name = "PB0"
        Me.PB0.Size = New System.Drawing.Size(106, 21)
        Me.PB0.TabIndex = 16
        Me.PB0.TabStop = False
        '
        'PB1
        '
        Me.PB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PB1.Location = New System.Drawing.Point(200, 175)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(106, 21)
        Me.PB1.TabIndex = 17
        Me.PB1.TabStop = False
        '
        'PB2
        '
        Me.PB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PB2.Location = New System.Drawing.Point(200, 200)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(106, 21)
        Me.PB2.TabIndex = 18
        Me.PB2.TabStop = False
        '
        'PB3
        '
        Me.PB3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PB3.Location = New System.Drawing.Point(200, 225)
        Me.PB3.Name = "PB3"
        Me.PB3.Size = New System.Drawing.Size(106, 21)
        Me.PB3.TabIndex = 19
        Me.PB3.TabStop = False
        '
        'PB4
        '
        Me.PB4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PB4.Location = New System.Drawing.Point(200, 250)
        Me.PB4.Name = "PB4"
        Me.PB4.Size = New System.Drawing.Size(106, 21)
        Me.PB4.TabIndex = 20
        Me.PB4.TabStop = False
        '
        'PB5
        '
        Me.PB5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PB5.Location = New System.Drawing.Point(200, 275)
        Me.PB5.Name = "PB5"
        Me.PB5.Size = New System.Drawing.Size(106, 21)
        Me.PB5.TabIndex = 21
        Me.PB5.TabStop = False
        '
        'LaK0
        '
        Me.LaK0.AutoSize = True
        Me.LaK0.Location = New System.Drawing.Point(12, 154)
        Me.LaK0.Name = "LaK0"
        Me.LaK0.Size = New System.Drawing.Size(168, 13)
        Me.LaK0.TabIndex = 22
        Me.LaK0.Text = "Subject Circle/Ellipse Background"
        '
        'LaK1
        '
        Me.LaK1.AutoSize = True
        Me.LaK1.Location = New System.Drawing.Point(12, 179)
        Me.LaK1.Name = "LaK1"
        Me.LaK1.Size = New System.Drawing.Size(32, 13)
        Me.LaK1.TabIndex = 23
        Me.LaK1.Text = "Lines"
        '
        'LaK2
        '
        Me.LaK2.AutoSize = True
        Me.LaK2.Location = New System.Drawing.Point(12, 204)
        Me.LaK2.Name = "LaK2"
        Me.LaK2.Size = New System.Drawing.Size(47, 13)
        Me.LaK2.TabIndex = 24
        Me.LaK2.Text = "Text (all)"
        '
        'LaK3
        '
        Me.LaK3.AutoSize = True
        Me.LaK3.Location = New System.Drawing.Point(12, 229)
        Me.LaK3.Name = "LaK3"
        Me.LaK3.Size = New System.Drawing.Size(141, 13)
        Me.LaK3.TabIndex = 25
        Me.LaK3.Text = "Male Ancestors Background"
        '
        'LaK4
        '
        Me.LaK4.AutoSize = True
        Me.LaK4.Location = New System.Drawing.Point(12, 254)
        Me.LaK4.Name = "LaK4"
        Me.LaK4.Size = New System.Drawing.Size(152, 13)
        Me.LaK4.TabIndex = 26
        Me.LaK4.Text = "Female Ancestors Background"
        '
        'LaK5
        '
        Me.LaK5.AutoSize = True
        Me.LaK5.Location = New System.Drawing.Point(12, 279)
        Me.LaK5.Name = "LaK5"
        Me.LaK5.Size = New System.Drawing.Size(93, 13)
        Me.LaK5.TabIndex = 27
        Me.LaK5.Text = "Chart Background"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(206, 303)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 26)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Fixed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Colours"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(258, 303)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 26)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Extra" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Colours"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdCncl
        '
        Me.CmdCncl.Location = New System.Drawing.Point(170, 364)
        Me.CmdCncl.Name = "CmdCncl"
        Me.CmdCncl.Size = New System.Drawing.Size(82, 33)
        Me.CmdCncl.TabIndex = 30
        Me.CmdCncl.Text = "Cancel"
        Me.CmdCncl.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 321)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "LoadCall = 0"
        Me.Label4.Visible = False
        '
        'KORMAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 409)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmdCncl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LaK5)
        Me.Controls.Add(Me.LaK4)
        Me.Controls.Add(Me.LaK3)
        Me.Controls.Add(Me.LaK2)
        Me.Controls.Add(Me.LaK1)
        Me.Controls.Add(Me.LaK0)
        Me.Controls.Add(Me.PB5)
        Me.Controls.Add(Me.PB4)
        Me.Controls.Add(Me.PB3)
        Me.Controls.Add(Me.PB2)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.PB0)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KORMAT"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Extra Colours Selector"
        CType(Me.PB0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PB0 As System.Windows.Forms.PictureBox
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents PB2 As System.Windows.Forms.PictureBox
    Friend WithEvents PB3 As System.Windows.Forms.PictureBox
    Friend WithEvents PB4 As System.Windows.Forms.PictureBox
    Friend WithEvents PB5 As System.Windows.Forms.PictureBox
    Friend WithEvents LaK0 As System.Windows.Forms.Label
    Friend WithEvents LaK1 As System.Windows.Forms.Label
    Friend WithEvents LaK2 As System.Windows.Forms.Label
    Friend WithEvents LaK3 As System.Windows.Forms.Label
    Friend WithEvents LaK4 As System.Windows.Forms.Label
    Friend WithEvents LaK5 As System.Windows.Forms.Label
    Friend WithEvents TT0 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdCncl As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
