Partial Class ANCEDENT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ANCEDENT))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CircleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemicircleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RectangleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtraColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyrightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemonstrationModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Tb302 = New System.Windows.Forms.TextBox()
        Me.Tb301 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Tb304 = New System.Windows.Forms.TextBox()
        Me.Tb303 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Tb404 = New System.Windows.Forms.TextBox()
        Me.Tb403 = New System.Windows.Forms.TextBox()
        Me.Tb402 = New System.Windows.Forms.TextBox()
        Me.Tb401 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Tb408 = New System.Windows.Forms.TextBox()
        Me.Tb407 = New System.Windows.Forms.TextBox()
        Me.Tb406 = New System.Windows.Forms.TextBox()
        Me.Tb405 = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Tb508 = New System.Windows.Forms.TextBox()
        Me.Tb507 = New System.Windows.Forms.TextBox()
        Me.Tb506 = New System.Windows.Forms.TextBox()
        Me.Tb505 = New System.Windows.Forms.TextBox()
        Me.Tb504 = New System.Windows.Forms.TextBox()
        Me.Tb503 = New System.Windows.Forms.TextBox()
        Me.Tb502 = New System.Windows.Forms.TextBox()
        Me.Tb501 = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Tb516 = New System.Windows.Forms.TextBox()
        Me.Tb515 = New System.Windows.Forms.TextBox()
        Me.Tb514 = New System.Windows.Forms.TextBox()
        Me.Tb513 = New System.Windows.Forms.TextBox()
        Me.Tb512 = New System.Windows.Forms.TextBox()
        Me.Tb511 = New System.Windows.Forms.TextBox()
        Me.Tb510 = New System.Windows.Forms.TextBox()
        Me.Tb509 = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Tb616 = New System.Windows.Forms.TextBox()
        Me.Tb615 = New System.Windows.Forms.TextBox()
        Me.Tb614 = New System.Windows.Forms.TextBox()
        Me.Tb613 = New System.Windows.Forms.TextBox()
        Me.Tb612 = New System.Windows.Forms.TextBox()
        Me.Tb611 = New System.Windows.Forms.TextBox()
        Me.Tb610 = New System.Windows.Forms.TextBox()
        Me.Tb609 = New System.Windows.Forms.TextBox()
        Me.Tb608 = New System.Windows.Forms.TextBox()
        Me.Tb607 = New System.Windows.Forms.TextBox()
        Me.Tb606 = New System.Windows.Forms.TextBox()
        Me.Tb605 = New System.Windows.Forms.TextBox()
        Me.Tb604 = New System.Windows.Forms.TextBox()
        Me.Tb603 = New System.Windows.Forms.TextBox()
        Me.Tb602 = New System.Windows.Forms.TextBox()
        Me.Tb601 = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Tb617 = New System.Windows.Forms.TextBox()
        Me.Tb618 = New System.Windows.Forms.TextBox()
        Me.Tb619 = New System.Windows.Forms.TextBox()
        Me.Tb620 = New System.Windows.Forms.TextBox()
        Me.Tb621 = New System.Windows.Forms.TextBox()
        Me.Tb622 = New System.Windows.Forms.TextBox()
        Me.Tb623 = New System.Windows.Forms.TextBox()
        Me.Tb624 = New System.Windows.Forms.TextBox()
        Me.Tb625 = New System.Windows.Forms.TextBox()
        Me.Tb626 = New System.Windows.Forms.TextBox()
        Me.Tb627 = New System.Windows.Forms.TextBox()
        Me.Tb628 = New System.Windows.Forms.TextBox()
        Me.Tb629 = New System.Windows.Forms.TextBox()
        Me.Tb630 = New System.Windows.Forms.TextBox()
        Me.Tb631 = New System.Windows.Forms.TextBox()
        Me.Tb632 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LaBxHint = New System.Windows.Forms.Label()
        Me.Tb202 = New System.Windows.Forms.TextBox()
        Me.Tb201 = New System.Windows.Forms.TextBox()
        Me.Tb101 = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Laode = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ChartToolStripMenuItem, Me.FormatToolStripMenuItem, Me.UserToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(908, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'ChartToolStripMenuItem
        '
        Me.ChartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CircleToolStripMenuItem, Me.SemicircleToolStripMenuItem, Me.RectangleToolStripMenuItem})
        Me.ChartToolStripMenuItem.Name = "ChartToolStripMenuItem"
        Me.ChartToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ChartToolStripMenuItem.Text = "Chart"
        '
        'CircleToolStripMenuItem
        '
        Me.CircleToolStripMenuItem.Name = "CircleToolStripMenuItem"
        Me.CircleToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.CircleToolStripMenuItem.Text = "Circle"
        '
        'SemicircleToolStripMenuItem
        '
        Me.SemicircleToolStripMenuItem.Name = "SemicircleToolStripMenuItem"
        Me.SemicircleToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.SemicircleToolStripMenuItem.Text = "Semicircle"
        '
        'RectangleToolStripMenuItem
        '
        Me.RectangleToolStripMenuItem.Name = "RectangleToolStripMenuItem"
        Me.RectangleToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.RectangleToolStripMenuItem.Text = "Rectangle"
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtraColoursToolStripMenuItem})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FormatToolStripMenuItem.Text = "Format"
        '
        'ExtraColoursToolStripMenuItem
        '
        Me.ExtraColoursToolStripMenuItem.Name = "ExtraColoursToolStripMenuItem"
        Me.ExtraColoursToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ExtraColoursToolStripMenuItem.Text = "Extra Colours"
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrationToolStripMenuItem, Me.ActivationToolStripMenuItem, Me.InformationToolStripMenuItem, Me.CopyrightToolStripMenuItem})
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.UserToolStripMenuItem.Text = "User"
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        Me.RegistrationToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.RegistrationToolStripMenuItem.Text = "Registration"
        '
        'ActivationToolStripMenuItem
        '
        Me.ActivationToolStripMenuItem.Name = "ActivationToolStripMenuItem"
        Me.ActivationToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ActivationToolStripMenuItem.Text = "Activation"
        '
        'InformationToolStripMenuItem
        '
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        Me.InformationToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.InformationToolStripMenuItem.Text = "Information"
        '
        'CopyrightToolStripMenuItem
        '
        Me.CopyrightToolStripMenuItem.Name = "CopyrightToolStripMenuItem"
        Me.CopyrightToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CopyrightToolStripMenuItem.Text = "Copyright"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.DemonstrationModeToolStripMenuItem, Me.FileTypesToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'DemonstrationModeToolStripMenuItem
        '
        Me.DemonstrationModeToolStripMenuItem.Name = "DemonstrationModeToolStripMenuItem"
        Me.DemonstrationModeToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.DemonstrationModeToolStripMenuItem.Text = "Demonstration Mode"
        '
        'FileTypesToolStripMenuItem
        '
        Me.FileTypesToolStripMenuItem.Name = "FileTypesToolStripMenuItem"
        Me.FileTypesToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.FileTypesToolStripMenuItem.Text = "File types"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Tb302)
        Me.Panel9.Controls.Add(Me.Tb301)
        Me.Panel9.Location = New System.Drawing.Point(250, 60)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(79, 545)
        Me.Panel9.TabIndex = 1
        '
        'Tb302
        '
        Me.Tb302.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb302.Location = New System.Drawing.Point(0, 400)
        Me.Tb302.Name = "Tb302"
        Me.Tb302.ReadOnly = True
        Me.Tb302.Size = New System.Drawing.Size(78, 20)
        Me.Tb302.TabIndex = 1
        '
        'Tb301
        '
        Me.Tb301.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb301.Location = New System.Drawing.Point(0, 120)
        Me.Tb301.Name = "Tb301"
        Me.Tb301.ReadOnly = True
        Me.Tb301.Size = New System.Drawing.Size(78, 20)
        Me.Tb301.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Tb304)
        Me.Panel2.Controls.Add(Me.Tb303)
        Me.Panel2.Location = New System.Drawing.Point(580, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(79, 545)
        Me.Panel2.TabIndex = 2
        '
        'Tb304
        '
        Me.Tb304.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb304.Location = New System.Drawing.Point(0, 400)
        Me.Tb304.Name = "Tb304"
        Me.Tb304.ReadOnly = True
        Me.Tb304.Size = New System.Drawing.Size(78, 20)
        Me.Tb304.TabIndex = 1
        '
        'Tb303
        '
        Me.Tb303.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb303.Location = New System.Drawing.Point(0, 120)
        Me.Tb303.Name = "Tb303"
        Me.Tb303.ReadOnly = True
        Me.Tb303.Size = New System.Drawing.Size(78, 20)
        Me.Tb303.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Tb404)
        Me.Panel3.Controls.Add(Me.Tb403)
        Me.Panel3.Controls.Add(Me.Tb402)
        Me.Panel3.Controls.Add(Me.Tb401)
        Me.Panel3.Location = New System.Drawing.Point(170, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(79, 545)
        Me.Panel3.TabIndex = 6
        '
        'Tb404
        '
        Me.Tb404.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb404.Location = New System.Drawing.Point(0, 470)
        Me.Tb404.Name = "Tb404"
        Me.Tb404.ReadOnly = True
        Me.Tb404.Size = New System.Drawing.Size(78, 20)
        Me.Tb404.TabIndex = 3
        '
        'Tb403
        '
        Me.Tb403.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb403.Location = New System.Drawing.Point(0, 330)
        Me.Tb403.Name = "Tb403"
        Me.Tb403.ReadOnly = True
        Me.Tb403.Size = New System.Drawing.Size(78, 20)
        Me.Tb403.TabIndex = 2
        '
        'Tb402
        '
        Me.Tb402.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb402.Location = New System.Drawing.Point(0, 190)
        Me.Tb402.Name = "Tb402"
        Me.Tb402.ReadOnly = True
        Me.Tb402.Size = New System.Drawing.Size(78, 20)
        Me.Tb402.TabIndex = 1
        '
        'Tb401
        '
        Me.Tb401.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb401.Location = New System.Drawing.Point(0, 50)
        Me.Tb401.Name = "Tb401"
        Me.Tb401.ReadOnly = True
        Me.Tb401.Size = New System.Drawing.Size(78, 20)
        Me.Tb401.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Tb408)
        Me.Panel4.Controls.Add(Me.Tb407)
        Me.Panel4.Controls.Add(Me.Tb406)
        Me.Panel4.Controls.Add(Me.Tb405)
        Me.Panel4.Location = New System.Drawing.Point(660, 60)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(79, 545)
        Me.Panel4.TabIndex = 7
        '
        'Tb408
        '
        Me.Tb408.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb408.Location = New System.Drawing.Point(0, 470)
        Me.Tb408.Name = "Tb408"
        Me.Tb408.ReadOnly = True
        Me.Tb408.Size = New System.Drawing.Size(78, 20)
        Me.Tb408.TabIndex = 3
        '
        'Tb407
        '
        Me.Tb407.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb407.Location = New System.Drawing.Point(0, 330)
        Me.Tb407.Name = "Tb407"
        Me.Tb407.ReadOnly = True
        Me.Tb407.Size = New System.Drawing.Size(78, 20)
        Me.Tb407.TabIndex = 2
        '
        'Tb406
        '
        Me.Tb406.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb406.Location = New System.Drawing.Point(0, 190)
        Me.Tb406.Name = "Tb406"
        Me.Tb406.ReadOnly = True
        Me.Tb406.Size = New System.Drawing.Size(78, 20)
        Me.Tb406.TabIndex = 1
        '
        'Tb405
        '
        Me.Tb405.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb405.Location = New System.Drawing.Point(0, 50)
        Me.Tb405.Name = "Tb405"
        Me.Tb405.ReadOnly = True
        Me.Tb405.Size = New System.Drawing.Size(78, 20)
        Me.Tb405.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Tb508)
        Me.Panel5.Controls.Add(Me.Tb507)
        Me.Panel5.Controls.Add(Me.Tb506)
        Me.Panel5.Controls.Add(Me.Tb505)
        Me.Panel5.Controls.Add(Me.Tb504)
        Me.Panel5.Controls.Add(Me.Tb503)
        Me.Panel5.Controls.Add(Me.Tb502)
        Me.Panel5.Controls.Add(Me.Tb501)
        Me.Panel5.Location = New System.Drawing.Point(90, 60)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(79, 545)
        Me.Panel5.TabIndex = 8
        '
        'Tb508
        '
        Me.Tb508.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb508.Location = New System.Drawing.Point(0, 505)
        Me.Tb508.Name = "Tb508"
        Me.Tb508.ReadOnly = True
        Me.Tb508.Size = New System.Drawing.Size(78, 20)
        Me.Tb508.TabIndex = 7
        '
        'Tb507
        '
        Me.Tb507.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb507.Location = New System.Drawing.Point(0, 435)
        Me.Tb507.Name = "Tb507"
        Me.Tb507.ReadOnly = True
        Me.Tb507.Size = New System.Drawing.Size(78, 20)
        Me.Tb507.TabIndex = 6
        '
        'Tb506
        '
        Me.Tb506.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb506.Location = New System.Drawing.Point(0, 365)
        Me.Tb506.Name = "Tb506"
        Me.Tb506.ReadOnly = True
        Me.Tb506.Size = New System.Drawing.Size(78, 20)
        Me.Tb506.TabIndex = 5
        '
        'Tb505
        '
        Me.Tb505.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb505.Location = New System.Drawing.Point(0, 295)
        Me.Tb505.Name = "Tb505"
        Me.Tb505.ReadOnly = True
        Me.Tb505.Size = New System.Drawing.Size(78, 20)
        Me.Tb505.TabIndex = 4
        '
        'Tb504
        '
        Me.Tb504.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb504.Location = New System.Drawing.Point(0, 225)
        Me.Tb504.Name = "Tb504"
        Me.Tb504.ReadOnly = True
        Me.Tb504.Size = New System.Drawing.Size(78, 20)
        Me.Tb504.TabIndex = 3
        '
        'Tb503
        '
        Me.Tb503.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb503.Location = New System.Drawing.Point(0, 155)
        Me.Tb503.Name = "Tb503"
        Me.Tb503.ReadOnly = True
        Me.Tb503.Size = New System.Drawing.Size(78, 20)
        Me.Tb503.TabIndex = 2
        '
        'Tb502
        '
        Me.Tb502.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb502.Location = New System.Drawing.Point(0, 85)
        Me.Tb502.Name = "Tb502"
        Me.Tb502.ReadOnly = True
        Me.Tb502.Size = New System.Drawing.Size(78, 20)
        Me.Tb502.TabIndex = 1
        '
        'Tb501
        '
        Me.Tb501.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb501.Location = New System.Drawing.Point(0, 15)
        Me.Tb501.Name = "Tb501"
        Me.Tb501.ReadOnly = True
        Me.Tb501.Size = New System.Drawing.Size(78, 20)
        Me.Tb501.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Tb516)
        Me.Panel6.Controls.Add(Me.Tb515)
        Me.Panel6.Controls.Add(Me.Tb514)
        Me.Panel6.Controls.Add(Me.Tb513)
        Me.Panel6.Controls.Add(Me.Tb512)
        Me.Panel6.Controls.Add(Me.Tb511)
        Me.Panel6.Controls.Add(Me.Tb510)
        Me.Panel6.Controls.Add(Me.Tb509)
        Me.Panel6.Location = New System.Drawing.Point(740, 60)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(79, 545)
        Me.Panel6.TabIndex = 9
        '
        'Tb516
        '
        Me.Tb516.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb516.Location = New System.Drawing.Point(0, 505)
        Me.Tb516.Name = "Tb516"
        Me.Tb516.ReadOnly = True
        Me.Tb516.Size = New System.Drawing.Size(78, 20)
        Me.Tb516.TabIndex = 7
        '
        'Tb515
        '
        Me.Tb515.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb515.Location = New System.Drawing.Point(0, 435)
        Me.Tb515.Name = "Tb515"
        Me.Tb515.ReadOnly = True
        Me.Tb515.Size = New System.Drawing.Size(78, 20)
        Me.Tb515.TabIndex = 6
        '
        'Tb514
        '
        Me.Tb514.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb514.Location = New System.Drawing.Point(0, 365)
        Me.Tb514.Name = "Tb514"
        Me.Tb514.ReadOnly = True
        Me.Tb514.Size = New System.Drawing.Size(78, 20)
        Me.Tb514.TabIndex = 5
        '
        'Tb513
        '
        Me.Tb513.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb513.Location = New System.Drawing.Point(0, 295)
        Me.Tb513.Name = "Tb513"
        Me.Tb513.ReadOnly = True
        Me.Tb513.Size = New System.Drawing.Size(78, 20)
        Me.Tb513.TabIndex = 4
        '
        'Tb512
        '
        Me.Tb512.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb512.Location = New System.Drawing.Point(0, 225)
        Me.Tb512.Name = "Tb512"
        Me.Tb512.ReadOnly = True
        Me.Tb512.Size = New System.Drawing.Size(78, 20)
        Me.Tb512.TabIndex = 3
        '
        'Tb511
        '
        Me.Tb511.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb511.Location = New System.Drawing.Point(0, 155)
        Me.Tb511.Name = "Tb511"
        Me.Tb511.ReadOnly = True
        Me.Tb511.Size = New System.Drawing.Size(78, 20)
        Me.Tb511.TabIndex = 2
        '
        'Tb510
        '
        Me.Tb510.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb510.Location = New System.Drawing.Point(0, 85)
        Me.Tb510.Name = "Tb510"
        Me.Tb510.ReadOnly = True
        Me.Tb510.Size = New System.Drawing.Size(78, 20)
        Me.Tb510.TabIndex = 1
        '
        'Tb509
        '
        Me.Tb509.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb509.Location = New System.Drawing.Point(0, 15)
        Me.Tb509.Name = "Tb509"
        Me.Tb509.ReadOnly = True
        Me.Tb509.Size = New System.Drawing.Size(78, 20)
        Me.Tb509.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Tb616)
        Me.Panel7.Controls.Add(Me.Tb615)
        Me.Panel7.Controls.Add(Me.Tb614)
        Me.Panel7.Controls.Add(Me.Tb613)
        Me.Panel7.Controls.Add(Me.Tb612)
        Me.Panel7.Controls.Add(Me.Tb611)
        Me.Panel7.Controls.Add(Me.Tb610)
        Me.Panel7.Controls.Add(Me.Tb609)
        Me.Panel7.Controls.Add(Me.Tb608)
        Me.Panel7.Controls.Add(Me.Tb607)
        Me.Panel7.Controls.Add(Me.Tb606)
        Me.Panel7.Controls.Add(Me.Tb605)
        Me.Panel7.Controls.Add(Me.Tb604)
        Me.Panel7.Controls.Add(Me.Tb603)
        Me.Panel7.Controls.Add(Me.Tb602)
        Me.Panel7.Controls.Add(Me.Tb601)
        Me.Panel7.Location = New System.Drawing.Point(10, 60)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(79, 545)
        Me.Panel7.TabIndex = 10
        '
        'Tb616
        '
        Me.Tb616.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb616.Location = New System.Drawing.Point(0, 520)
        Me.Tb616.Name = "Tb616"
        Me.Tb616.ReadOnly = True
        Me.Tb616.Size = New System.Drawing.Size(78, 20)
        Me.Tb616.TabIndex = 15
        '
        'Tb615
        '
        Me.Tb615.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb615.Location = New System.Drawing.Point(0, 490)
        Me.Tb615.Name = "Tb615"
        Me.Tb615.ReadOnly = True
        Me.Tb615.Size = New System.Drawing.Size(78, 20)
        Me.Tb615.TabIndex = 14
        '
        'Tb614
        '
        Me.Tb614.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb614.Location = New System.Drawing.Point(0, 450)
        Me.Tb614.Name = "Tb614"
        Me.Tb614.ReadOnly = True
        Me.Tb614.Size = New System.Drawing.Size(78, 20)
        Me.Tb614.TabIndex = 13
        '
        'Tb613
        '
        Me.Tb613.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb613.Location = New System.Drawing.Point(0, 420)
        Me.Tb613.Name = "Tb613"
        Me.Tb613.ReadOnly = True
        Me.Tb613.Size = New System.Drawing.Size(78, 20)
        Me.Tb613.TabIndex = 12
        '
        'Tb612
        '
        Me.Tb612.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb612.Location = New System.Drawing.Point(0, 380)
        Me.Tb612.Name = "Tb612"
        Me.Tb612.ReadOnly = True
        Me.Tb612.Size = New System.Drawing.Size(78, 20)
        Me.Tb612.TabIndex = 11
        '
        'Tb611
        '
        Me.Tb611.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb611.Location = New System.Drawing.Point(0, 350)
        Me.Tb611.Name = "Tb611"
        Me.Tb611.ReadOnly = True
        Me.Tb611.Size = New System.Drawing.Size(78, 20)
        Me.Tb611.TabIndex = 10
        '
        'Tb610
        '
        Me.Tb610.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb610.Location = New System.Drawing.Point(0, 310)
        Me.Tb610.Name = "Tb610"
        Me.Tb610.ReadOnly = True
        Me.Tb610.Size = New System.Drawing.Size(78, 20)
        Me.Tb610.TabIndex = 9
        '
        'Tb609
        '
        Me.Tb609.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb609.Location = New System.Drawing.Point(0, 280)
        Me.Tb609.Name = "Tb609"
        Me.Tb609.ReadOnly = True
        Me.Tb609.Size = New System.Drawing.Size(78, 20)
        Me.Tb609.TabIndex = 8
        '
        'Tb608
        '
        Me.Tb608.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb608.Location = New System.Drawing.Point(0, 240)
        Me.Tb608.Name = "Tb608"
        Me.Tb608.ReadOnly = True
        Me.Tb608.Size = New System.Drawing.Size(78, 20)
        Me.Tb608.TabIndex = 7
        '
        'Tb607
        '
        Me.Tb607.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb607.Location = New System.Drawing.Point(0, 210)
        Me.Tb607.Name = "Tb607"
        Me.Tb607.ReadOnly = True
        Me.Tb607.Size = New System.Drawing.Size(78, 20)
        Me.Tb607.TabIndex = 6
        '
        'Tb606
        '
        Me.Tb606.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb606.Location = New System.Drawing.Point(0, 170)
        Me.Tb606.Name = "Tb606"
        Me.Tb606.ReadOnly = True
        Me.Tb606.Size = New System.Drawing.Size(78, 20)
        Me.Tb606.TabIndex = 5
        '
        'Tb605
        '
        Me.Tb605.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb605.Location = New System.Drawing.Point(0, 140)
        Me.Tb605.Name = "Tb605"
        Me.Tb605.ReadOnly = True
        Me.Tb605.Size = New System.Drawing.Size(78, 20)
        Me.Tb605.TabIndex = 4
        '
        'Tb604
        '
        Me.Tb604.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb604.Location = New System.Drawing.Point(0, 100)
        Me.Tb604.Name = "Tb604"
        Me.Tb604.ReadOnly = True
        Me.Tb604.Size = New System.Drawing.Size(78, 20)
        Me.Tb604.TabIndex = 3
        '
        'Tb603
        '
        Me.Tb603.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb603.Location = New System.Drawing.Point(0, 70)
        Me.Tb603.Name = "Tb603"
        Me.Tb603.ReadOnly = True
        Me.Tb603.Size = New System.Drawing.Size(78, 20)
        Me.Tb603.TabIndex = 2
        '
        'Tb602
        '
        Me.Tb602.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb602.Location = New System.Drawing.Point(0, 30)
        Me.Tb602.Name = "Tb602"
        Me.Tb602.ReadOnly = True
        Me.Tb602.Size = New System.Drawing.Size(78, 20)
        Me.Tb602.TabIndex = 1
        '
        'Tb601
        '
        Me.Tb601.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb601.Location = New System.Drawing.Point(0, 0)
        Me.Tb601.Name = "Tb601"
        Me.Tb601.ReadOnly = True
        Me.Tb601.Size = New System.Drawing.Size(78, 20)
        Me.Tb601.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Tb617)
        Me.Panel8.Controls.Add(Me.Tb618)
        Me.Panel8.Controls.Add(Me.Tb619)
        Me.Panel8.Controls.Add(Me.Tb620)
        Me.Panel8.Controls.Add(Me.Tb621)
        Me.Panel8.Controls.Add(Me.Tb622)
        Me.Panel8.Controls.Add(Me.Tb623)
        Me.Panel8.Controls.Add(Me.Tb624)
        Me.Panel8.Controls.Add(Me.Tb625)
        Me.Panel8.Controls.Add(Me.Tb626)
        Me.Panel8.Controls.Add(Me.Tb627)
        Me.Panel8.Controls.Add(Me.Tb628)
        Me.Panel8.Controls.Add(Me.Tb629)
        Me.Panel8.Controls.Add(Me.Tb630)
        Me.Panel8.Controls.Add(Me.Tb631)
        Me.Panel8.Controls.Add(Me.Tb632)
        Me.Panel8.Location = New System.Drawing.Point(820, 60)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(79, 545)
        Me.Panel8.TabIndex = 11
        '
        'Tb617
        '
        Me.Tb617.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb617.Location = New System.Drawing.Point(0, 0)
        Me.Tb617.Name = "Tb617"
        Me.Tb617.ReadOnly = True
        Me.Tb617.Size = New System.Drawing.Size(78, 20)
        Me.Tb617.TabIndex = 15
        '
        'Tb618
        '
        Me.Tb618.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb618.Location = New System.Drawing.Point(0, 30)
        Me.Tb618.Name = "Tb618"
        Me.Tb618.ReadOnly = True
        Me.Tb618.Size = New System.Drawing.Size(78, 20)
        Me.Tb618.TabIndex = 14
        '
        'Tb619
        '
        Me.Tb619.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb619.Location = New System.Drawing.Point(0, 70)
        Me.Tb619.Name = "Tb619"
        Me.Tb619.ReadOnly = True
        Me.Tb619.Size = New System.Drawing.Size(78, 20)
        Me.Tb619.TabIndex = 13
        '
        'Tb620
        '
        Me.Tb620.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb620.Location = New System.Drawing.Point(0, 100)
        Me.Tb620.Name = "Tb620"
        Me.Tb620.ReadOnly = True
        Me.Tb620.Size = New System.Drawing.Size(78, 20)
        Me.Tb620.TabIndex = 12
        '
        'Tb621
        '
        Me.Tb621.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb621.Location = New System.Drawing.Point(0, 140)
        Me.Tb621.Name = "Tb621"
        Me.Tb621.ReadOnly = True
        Me.Tb621.Size = New System.Drawing.Size(78, 20)
        Me.Tb621.TabIndex = 11
        '
        'Tb622
        '
        Me.Tb622.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb622.Location = New System.Drawing.Point(0, 170)
        Me.Tb622.Name = "Tb622"
        Me.Tb622.ReadOnly = True
        Me.Tb622.Size = New System.Drawing.Size(78, 20)
        Me.Tb622.TabIndex = 10
        '
        'Tb623
        '
        Me.Tb623.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb623.Location = New System.Drawing.Point(0, 210)
        Me.Tb623.Name = "Tb623"
        Me.Tb623.ReadOnly = True
        Me.Tb623.Size = New System.Drawing.Size(78, 20)
        Me.Tb623.TabIndex = 9
        '
        'Tb624
        '
        Me.Tb624.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb624.Location = New System.Drawing.Point(0, 240)
        Me.Tb624.Name = "Tb624"
        Me.Tb624.ReadOnly = True
        Me.Tb624.Size = New System.Drawing.Size(78, 20)
        Me.Tb624.TabIndex = 8
        '
        'Tb625
        '
        Me.Tb625.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb625.Location = New System.Drawing.Point(0, 280)
        Me.Tb625.Name = "Tb625"
        Me.Tb625.ReadOnly = True
        Me.Tb625.Size = New System.Drawing.Size(78, 20)
        Me.Tb625.TabIndex = 7
        '
        'Tb626
        '
        Me.Tb626.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb626.Location = New System.Drawing.Point(0, 310)
        Me.Tb626.Name = "Tb626"
        Me.Tb626.ReadOnly = True
        Me.Tb626.Size = New System.Drawing.Size(78, 20)
        Me.Tb626.TabIndex = 6
        '
        'Tb627
        '
        Me.Tb627.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb627.Location = New System.Drawing.Point(0, 350)
        Me.Tb627.Name = "Tb627"
        Me.Tb627.ReadOnly = True
        Me.Tb627.Size = New System.Drawing.Size(78, 20)
        Me.Tb627.TabIndex = 5
        '
        'Tb628
        '
        Me.Tb628.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb628.Location = New System.Drawing.Point(0, 380)
        Me.Tb628.Name = "Tb628"
        Me.Tb628.ReadOnly = True
        Me.Tb628.Size = New System.Drawing.Size(78, 20)
        Me.Tb628.TabIndex = 4
        '
        'Tb629
        '
        Me.Tb629.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb629.Location = New System.Drawing.Point(0, 420)
        Me.Tb629.Name = "Tb629"
        Me.Tb629.ReadOnly = True
        Me.Tb629.Size = New System.Drawing.Size(78, 20)
        Me.Tb629.TabIndex = 3
        '
        'Tb630
        '
        Me.Tb630.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb630.Location = New System.Drawing.Point(0, 450)
        Me.Tb630.Name = "Tb630"
        Me.Tb630.ReadOnly = True
        Me.Tb630.Size = New System.Drawing.Size(78, 20)
        Me.Tb630.TabIndex = 2
        '
        'Tb631
        '
        Me.Tb631.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb631.Location = New System.Drawing.Point(0, 490)
        Me.Tb631.Name = "Tb631"
        Me.Tb631.ReadOnly = True
        Me.Tb631.Size = New System.Drawing.Size(78, 20)
        Me.Tb631.TabIndex = 1
        '
        'Tb632
        '
        Me.Tb632.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb632.Location = New System.Drawing.Point(0, 520)
        Me.Tb632.Name = "Tb632"
        Me.Tb632.ReadOnly = True
        Me.Tb632.Size = New System.Drawing.Size(78, 20)
        Me.Tb632.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LaBxHint)
        Me.Panel1.Controls.Add(Me.Tb202)
        Me.Panel1.Controls.Add(Me.Tb201)
        Me.Panel1.Controls.Add(Me.Tb101)
        Me.Panel1.Location = New System.Drawing.Point(330, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(249, 545)
        Me.Panel1.TabIndex = 12
        '
        'LaBxHint
        '
        Me.LaBxHint.AutoSize = True
        Me.LaBxHint.ForeColor = System.Drawing.Color.Purple
        Me.LaBxHint.Location = New System.Drawing.Point(58, 64)
        Me.LaBxHint.Name = "LaBxHint"
        Me.LaBxHint.Size = New System.Drawing.Size(135, 39)
        Me.LaBxHint.TabIndex = 3
        Me.LaBxHint.Text = "Click on any box to see the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "whole of its text, and add" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or edit, as necessary."
        Me.LaBxHint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb202
        '
        Me.Tb202.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb202.Location = New System.Drawing.Point(170, 260)
        Me.Tb202.Name = "Tb202"
        Me.Tb202.ReadOnly = True
        Me.Tb202.Size = New System.Drawing.Size(78, 20)
        Me.Tb202.TabIndex = 2
        '
        'Tb201
        '
        Me.Tb201.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tb201.Location = New System.Drawing.Point(0, 260)
        Me.Tb201.Name = "Tb201"
        Me.Tb201.ReadOnly = True
        Me.Tb201.Size = New System.Drawing.Size(78, 20)
        Me.Tb201.TabIndex = 1
        '
        'Tb101
        '
        Me.Tb101.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Tb101.Location = New System.Drawing.Point(80, 240)
        Me.Tb101.Multiline = True
        Me.Tb101.Name = "Tb101"
        Me.Tb101.ReadOnly = True
        Me.Tb101.Size = New System.Drawing.Size(88, 60)
        Me.Tb101.TabIndex = 0
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.Controls.Add(Me.Label5)
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Controls.Add(Me.Label3)
        Me.Panel11.Controls.Add(Me.Label2)
        Me.Panel11.Location = New System.Drawing.Point(10, 27)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(889, 30)
        Me.Panel11.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(583, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(219, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "M A T E R N A L   G R A N D P A R E N T S"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(90, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(217, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "P A T E R N A L   G R A N D P A R E N T S"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(503, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "MOTHER"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(331, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "FATHER"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(415, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "SUBJECT"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Laode
        '
        Me.Laode.AutoSize = True
        Me.Laode.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Laode.ForeColor = System.Drawing.Color.Purple
        Me.Laode.Location = New System.Drawing.Point(795, 6)
        Me.Laode.Name = "Laode"
        Me.Laode.Size = New System.Drawing.Size(105, 13)
        Me.Laode.TabIndex = 15
        Me.Laode.Text = "Demonstration Mode"
        '
        'ANCEDENT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 645)
        Me.Controls.Add(Me.Laode)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "ANCEDENT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ancestor Charts Data Page"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
