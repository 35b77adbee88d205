<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEILEAC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEILEAC))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveDisplayedGraphTobmpFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WholeChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActualSizeChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChartDimensionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontChartSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChtA = New System.Windows.Forms.PictureBox
        Me.GrpBxXsca = New System.Windows.Forms.GroupBox
        Me.NUDsqz = New System.Windows.Forms.NumericUpDown
        Me.LaSqz = New System.Windows.Forms.Label
        Me.KbShoPL = New System.Windows.Forms.CheckBox
        Me.GrpCol = New System.Windows.Forms.GroupBox
        Me.LaCo5 = New System.Windows.Forms.Label
        Me.LaCo4 = New System.Windows.Forms.Label
        Me.LaCo3 = New System.Windows.Forms.Label
        Me.LaCo2 = New System.Windows.Forms.Label
        Me.LaCo1 = New System.Windows.Forms.Label
        Me.PB5 = New System.Windows.Forms.PictureBox
        Me.PB4 = New System.Windows.Forms.PictureBox
        Me.PB3 = New System.Windows.Forms.PictureBox
        Me.PB2 = New System.Windows.Forms.PictureBox
        Me.PB1 = New System.Windows.Forms.PictureBox
        Me.KbTLB = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PB0 = New System.Windows.Forms.PictureBox
        Me.LaCo0 = New System.Windows.Forms.Label
        Me.LaEll = New System.Windows.Forms.Label
        Me.LaTx1 = New System.Windows.Forms.Label
        Me.LaFoSz1 = New System.Windows.Forms.Label
        Me.NUDell1 = New System.Windows.Forms.NumericUpDown
        Me.NUDtx1 = New System.Windows.Forms.NumericUpDown
        Me.NUDfosz1 = New System.Windows.Forms.NumericUpDown
        Me.GpBxBd = New System.Windows.Forms.GroupBox
        Me.Ck12 = New System.Windows.Forms.CheckBox
        Me.Ck11 = New System.Windows.Forms.CheckBox
        Me.Ck10 = New System.Windows.Forms.CheckBox
        Me.Ck09 = New System.Windows.Forms.CheckBox
        Me.Ck08 = New System.Windows.Forms.CheckBox
        Me.Ck07 = New System.Windows.Forms.CheckBox
        Me.Ck06 = New System.Windows.Forms.CheckBox
        Me.Ck05 = New System.Windows.Forms.CheckBox
        Me.Ck04 = New System.Windows.Forms.CheckBox
        Me.Ck03 = New System.Windows.Forms.CheckBox
        Me.Ck02 = New System.Windows.Forms.CheckBox
        Me.Ck01 = New System.Windows.Forms.CheckBox
        Me.NUDartxt = New System.Windows.Forms.NumericUpDown
        Me.LaRaLwrTxt = New System.Windows.Forms.Label
        Me.TbChtTtl = New System.Windows.Forms.TextBox
        Me.LaChtTtl = New System.Windows.Forms.Label
        Me.NUDBdrTh = New System.Windows.Forms.NumericUpDown
        Me.LaBdrTh = New System.Windows.Forms.Label
        Me.GrpFon = New System.Windows.Forms.GroupBox
        Me.TbSizPix = New System.Windows.Forms.TextBox
        Me.LaSizPix = New System.Windows.Forms.Label
        Me.LaFonSty = New System.Windows.Forms.Label
        Me.TbFonSty = New System.Windows.Forms.TextBox
        Me.TbActFon = New System.Windows.Forms.TextBox
        Me.CmdSelFon = New System.Windows.Forms.Button
        Me.LaFonNam = New System.Windows.Forms.Label
        Me.NUDofDLn = New System.Windows.Forms.NumericUpDown
        Me.NUDofGen = New System.Windows.Forms.NumericUpDown
        Me.LaNofDLn = New System.Windows.Forms.Label
        Me.LaNofGen = New System.Windows.Forms.Label
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.LaRedraw = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        CType(Me.ChtA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBxXsca.SuspendLayout()
        CType(Me.NUDsqz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCol.SuspendLayout()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PB0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDell1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDtx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDfosz1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpBxBd.SuspendLayout()
        CType(Me.NUDartxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDBdrTh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFon.SuspendLayout()
        CType(Me.NUDofDLn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDofGen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(996, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveDisplayedGraphTobmpFileToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveDisplayedGraphTobmpFileToolStripMenuItem
        '
        Me.SaveDisplayedGraphTobmpFileToolStripMenuItem.Name = "SaveDisplayedGraphTobmpFileToolStripMenuItem"
        Me.SaveDisplayedGraphTobmpFileToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SaveDisplayedGraphTobmpFileToolStripMenuItem.Text = "Save Displayed Chart to Graphics File"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WholeChartToolStripMenuItem, Me.ActualSizeChartToolStripMenuItem, Me.ChartDimensionsToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'WholeChartToolStripMenuItem
        '
        Me.WholeChartToolStripMenuItem.Name = "WholeChartToolStripMenuItem"
        Me.WholeChartToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.WholeChartToolStripMenuItem.Text = "Whole Chart"
        '
        'ActualSizeChartToolStripMenuItem
        '
        Me.ActualSizeChartToolStripMenuItem.Name = "ActualSizeChartToolStripMenuItem"
        Me.ActualSizeChartToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ActualSizeChartToolStripMenuItem.Text = "Actual Size Chart"
        '
        'ChartDimensionsToolStripMenuItem
        '
        Me.ChartDimensionsToolStripMenuItem.Name = "ChartDimensionsToolStripMenuItem"
        Me.ChartDimensionsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ChartDimensionsToolStripMenuItem.Text = "Chart Dimensions"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.FontChartSizeToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'FontChartSizeToolStripMenuItem
        '
        Me.FontChartSizeToolStripMenuItem.Name = "FontChartSizeToolStripMenuItem"
        Me.FontChartSizeToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FontChartSizeToolStripMenuItem.Text = "Font/Chart size"
        '
        'ChtA
        '
        Me.ChtA.BackColor = System.Drawing.Color.White
        Me.ChtA.Location = New System.Drawing.Point(2, 267)
        Me.ChtA.Name = "ChtA"
        Me.ChtA.Size = New System.Drawing.Size(992, 439)
        Me.ChtA.TabIndex = 1
        Me.ChtA.TabStop = False
        '
        'GrpBxXsca
        '
        Me.GrpBxXsca.Controls.Add(Me.NUDsqz)
        Me.GrpBxXsca.Controls.Add(Me.LaSqz)
        Me.GrpBxXsca.Controls.Add(Me.KbShoPL)
        Me.GrpBxXsca.Controls.Add(Me.GrpCol)
        Me.GrpBxXsca.Controls.Add(Me.KbTLB)
        Me.GrpBxXsca.Controls.Add(Me.GroupBox1)
        Me.GrpBxXsca.Controls.Add(Me.NUDartxt)
        Me.GrpBxXsca.Controls.Add(Me.LaRaLwrTxt)
        Me.GrpBxXsca.Controls.Add(Me.TbChtTtl)
        Me.GrpBxXsca.Controls.Add(Me.LaChtTtl)
        Me.GrpBxXsca.Controls.Add(Me.NUDBdrTh)
        Me.GrpBxXsca.Controls.Add(Me.LaBdrTh)
        Me.GrpBxXsca.Controls.Add(Me.GrpFon)
        Me.GrpBxXsca.Controls.Add(Me.NUDofDLn)
        Me.GrpBxXsca.Controls.Add(Me.NUDofGen)
        Me.GrpBxXsca.Controls.Add(Me.LaNofDLn)
        Me.GrpBxXsca.Controls.Add(Me.LaNofGen)
        Me.GrpBxXsca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpBxXsca.Location = New System.Drawing.Point(2, 28)
        Me.GrpBxXsca.Name = "GrpBxXsca"
        Me.GrpBxXsca.Size = New System.Drawing.Size(899, 235)
        Me.GrpBxXsca.TabIndex = 2
        Me.GrpBxXsca.TabStop = False
        Me.GrpBxXsca.Text = "Chart Drawing Settings"
        '
        'NUDsqz
        '
        Me.NUDsqz.Location = New System.Drawing.Point(849, 206)
        Me.NUDsqz.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NUDsqz.Name = "NUDsqz"
        Me.NUDsqz.ReadOnly = True
        Me.NUDsqz.Size = New System.Drawing.Size(42, 20)
        Me.NUDsqz.TabIndex = 31
        Me.NUDsqz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LaSqz
        '
        Me.LaSqz.AutoSize = True
        Me.LaSqz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaSqz.Location = New System.Drawing.Point(601, 209)
        Me.LaSqz.Name = "LaSqz"
        Me.LaSqz.Size = New System.Drawing.Size(136, 13)
        Me.LaSqz.TabIndex = 30
        Me.LaSqz.Text = "Chart X-axis squeeze factor"
        '
        'KbShoPL
        '
        Me.KbShoPL.AutoSize = True
        Me.KbShoPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KbShoPL.Location = New System.Drawing.Point(12, 100)
        Me.KbShoPL.Name = "KbShoPL"
        Me.KbShoPL.Size = New System.Drawing.Size(115, 17)
        Me.KbShoPL.TabIndex = 29
        Me.KbShoPL.Text = "Show Parent Lines"
        Me.KbShoPL.UseVisualStyleBackColor = True
        '
        'GrpCol
        '
        Me.GrpCol.Controls.Add(Me.LaCo5)
        Me.GrpCol.Controls.Add(Me.LaCo4)
        Me.GrpCol.Controls.Add(Me.LaCo3)
        Me.GrpCol.Controls.Add(Me.LaCo2)
        Me.GrpCol.Controls.Add(Me.LaCo1)
        Me.GrpCol.Controls.Add(Me.PB5)
        Me.GrpCol.Controls.Add(Me.PB4)
        Me.GrpCol.Controls.Add(Me.PB3)
        Me.GrpCol.Controls.Add(Me.PB2)
        Me.GrpCol.Controls.Add(Me.PB1)
        Me.GrpCol.Location = New System.Drawing.Point(604, 11)
        Me.GrpCol.Name = "GrpCol"
        Me.GrpCol.Size = New System.Drawing.Size(288, 140)
        Me.GrpCol.TabIndex = 28
        Me.GrpCol.TabStop = False
        Me.GrpCol.Text = "Colours"
        '
        'LaCo5
        '
        Me.LaCo5.AutoSize = True
        Me.LaCo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaCo5.Location = New System.Drawing.Point(16, 115)
        Me.LaCo5.Name = "LaCo5"
        Me.LaCo5.Size = New System.Drawing.Size(93, 13)
        Me.LaCo5.TabIndex = 9
        Me.LaCo5.Text = "Chart Background"
        '
        'LaCo4
        '
        Me.LaCo4.AutoSize = True
        Me.LaCo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaCo4.Location = New System.Drawing.Point(15, 91)
        Me.LaCo4.Name = "LaCo4"
        Me.LaCo4.Size = New System.Drawing.Size(152, 13)
        Me.LaCo4.TabIndex = 8
        Me.LaCo4.Text = "Female Ancestors Background"
        '
        'LaCo3
        '
        Me.LaCo3.AutoSize = True
        Me.LaCo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaCo3.Location = New System.Drawing.Point(16, 66)
        Me.LaCo3.Name = "LaCo3"
        Me.LaCo3.Size = New System.Drawing.Size(141, 13)
        Me.LaCo3.TabIndex = 7
        Me.LaCo3.Text = "Male Ancestors Background"
        '
        'LaCo2
        '
        Me.LaCo2.AutoSize = True
        Me.LaCo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaCo2.Location = New System.Drawing.Point(16, 43)
        Me.LaCo2.Name = "LaCo2"
        Me.LaCo2.Size = New System.Drawing.Size(111, 13)
        Me.LaCo2.TabIndex = 6
        Me.LaCo2.Text = "Text and Parent Lines"
        '
        'LaCo1
        '
        Me.LaCo1.AutoSize = True
        Me.LaCo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaCo1.Location = New System.Drawing.Point(17, 19)
        Me.LaCo1.Name = "LaCo1"
        Me.LaCo1.Size = New System.Drawing.Size(129, 13)
        Me.LaCo1.TabIndex = 5
        Me.LaCo1.Text = "Ancestor Rectangle Lines"
        '
        'PB5
        '
        Me.PB5.Location = New System.Drawing.Point(173, 111)
        Me.PB5.Name = "PB5"
        Me.PB5.Size = New System.Drawing.Size(106, 21)
        Me.PB5.TabIndex = 4
        Me.PB5.TabStop = False
        '
        'PB4
        '
        Me.PB4.Location = New System.Drawing.Point(173, 87)
        Me.PB4.Name = "PB4"
        Me.PB4.Size = New System.Drawing.Size(106, 21)
        Me.PB4.TabIndex = 3
        Me.PB4.TabStop = False
        '
        'PB3
        '
        Me.PB3.Location = New System.Drawing.Point(173, 63)
        Me.PB3.Name = "PB3"
        Me.PB3.Size = New System.Drawing.Size(106, 21)
        Me.PB3.TabIndex = 2
        Me.PB3.TabStop = False
        '
        'PB2
        '
        Me.PB2.Location = New System.Drawing.Point(173, 39)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(106, 21)
        Me.PB2.TabIndex = 1
        Me.PB2.TabStop = False
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(173, 15)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(106, 21)
        Me.PB1.TabIndex = 0
        Me.PB1.TabStop = False
        '
        'KbTLB
        '
        Me.KbTLB.AutoSize = True
        Me.KbTLB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KbTLB.Location = New System.Drawing.Point(12, 80)
        Me.KbTLB.Name = "KbTLB"
        Me.KbTLB.Size = New System.Drawing.Size(261, 17)
        Me.KbTLB.TabIndex = 24
        Me.KbTLB.Text = "Bold Font Style for Top line of ancestor rectangles"
        Me.KbTLB.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PB0)
        Me.GroupBox1.Controls.Add(Me.LaCo0)
        Me.GroupBox1.Controls.Add(Me.LaEll)
        Me.GroupBox1.Controls.Add(Me.LaTx1)
        Me.GroupBox1.Controls.Add(Me.LaFoSz1)
        Me.GroupBox1.Controls.Add(Me.NUDell1)
        Me.GroupBox1.Controls.Add(Me.NUDtx1)
        Me.GroupBox1.Controls.Add(Me.NUDfosz1)
        Me.GroupBox1.Controls.Add(Me.GpBxBd)
        Me.GroupBox1.Location = New System.Drawing.Point(307, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 218)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Subject Centre Ellipse Formatting"
        '
        'PB0
        '
        Me.PB0.BackColor = System.Drawing.SystemColors.Control
        Me.PB0.Location = New System.Drawing.Point(174, 111)
        Me.PB0.Name = "PB0"
        Me.PB0.Size = New System.Drawing.Size(106, 21)
        Me.PB0.TabIndex = 29
        Me.PB0.TabStop = False
        '
        'LaCo0
        '
        Me.LaCo0.AutoSize = True
        Me.LaCo0.BackColor = System.Drawing.SystemColors.Control
        Me.LaCo0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaCo0.Location = New System.Drawing.Point(105, 115)
        Me.LaCo0.Name = "LaCo0"
        Me.LaCo0.Size = New System.Drawing.Size(65, 13)
        Me.LaCo0.TabIndex = 28
        Me.LaCo0.Text = "Background"
        '
        'LaEll
        '
        Me.LaEll.AutoSize = True
        Me.LaEll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaEll.Location = New System.Drawing.Point(90, 69)
        Me.LaEll.Name = "LaEll"
        Me.LaEll.Size = New System.Drawing.Size(120, 13)
        Me.LaEll.TabIndex = 13
        Me.LaEll.Text = "Inc./Dec. Ellipse Height"
        '
        'LaTx1
        '
        Me.LaTx1.AutoSize = True
        Me.LaTx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaTx1.Location = New System.Drawing.Point(90, 45)
        Me.LaTx1.Name = "LaTx1"
        Me.LaTx1.Size = New System.Drawing.Size(92, 13)
        Me.LaTx1.TabIndex = 12
        Me.LaTx1.Text = "Raise/Lower Text"
        '
        'LaFoSz1
        '
        Me.LaFoSz1.AutoSize = True
        Me.LaFoSz1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaFoSz1.Location = New System.Drawing.Point(90, 21)
        Me.LaFoSz1.Name = "LaFoSz1"
        Me.LaFoSz1.Size = New System.Drawing.Size(146, 13)
        Me.LaFoSz1.TabIndex = 11
        Me.LaFoSz1.Text = "Increase/Decrease Font Size"
        '
        'NUDell1
        '
        Me.NUDell1.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NUDell1.Location = New System.Drawing.Point(237, 67)
        Me.NUDell1.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NUDell1.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NUDell1.Name = "NUDell1"
        Me.NUDell1.ReadOnly = True
        Me.NUDell1.Size = New System.Drawing.Size(43, 20)
        Me.NUDell1.TabIndex = 10
        Me.NUDell1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDtx1
        '
        Me.NUDtx1.Location = New System.Drawing.Point(237, 43)
        Me.NUDtx1.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NUDtx1.Minimum = New Decimal(New Integer() {40, 0, 0, -2147483648})
        Me.NUDtx1.Name = "NUDtx1"
        Me.NUDtx1.ReadOnly = True
        Me.NUDtx1.Size = New System.Drawing.Size(43, 20)
        Me.NUDtx1.TabIndex = 9
        Me.NUDtx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDfosz1
        '
        Me.NUDfosz1.Location = New System.Drawing.Point(237, 19)
        Me.NUDfosz1.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NUDfosz1.Minimum = New Decimal(New Integer() {2, 0, 0, -2147483648})
        Me.NUDfosz1.Name = "NUDfosz1"
        Me.NUDfosz1.ReadOnly = True
        Me.NUDfosz1.Size = New System.Drawing.Size(43, 20)
        Me.NUDfosz1.TabIndex = 8
        Me.NUDfosz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GpBxBd
        '
        Me.GpBxBd.Controls.Add(Me.Ck12)
        Me.GpBxBd.Controls.Add(Me.Ck11)
        Me.GpBxBd.Controls.Add(Me.Ck10)
        Me.GpBxBd.Controls.Add(Me.Ck09)
        Me.GpBxBd.Controls.Add(Me.Ck08)
        Me.GpBxBd.Controls.Add(Me.Ck07)
        Me.GpBxBd.Controls.Add(Me.Ck06)
        Me.GpBxBd.Controls.Add(Me.Ck05)
        Me.GpBxBd.Controls.Add(Me.Ck04)
        Me.GpBxBd.Controls.Add(Me.Ck03)
        Me.GpBxBd.Controls.Add(Me.Ck02)
        Me.GpBxBd.Controls.Add(Me.Ck01)
        Me.GpBxBd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpBxBd.Location = New System.Drawing.Point(6, 20)
        Me.GpBxBd.Name = "GpBxBd"
        Me.GpBxBd.Size = New System.Drawing.Size(79, 192)
        Me.GpBxBd.TabIndex = 7
        Me.GpBxBd.TabStop = False
        Me.GpBxBd.Text = "Bold Text"
        '
        'Ck12
        '
        Me.Ck12.AutoSize = True
        Me.Ck12.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck12.Location = New System.Drawing.Point(12, 169)
        Me.Ck12.Name = "Ck12"
        Me.Ck12.Size = New System.Drawing.Size(61, 17)
        Me.Ck12.TabIndex = 11
        Me.Ck12.Text = "Line 12"
        Me.Ck12.UseVisualStyleBackColor = True
        '
        'Ck11
        '
        Me.Ck11.AutoSize = True
        Me.Ck11.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck11.Location = New System.Drawing.Point(12, 155)
        Me.Ck11.Name = "Ck11"
        Me.Ck11.Size = New System.Drawing.Size(61, 17)
        Me.Ck11.TabIndex = 10
        Me.Ck11.Text = "Line 11"
        Me.Ck11.UseVisualStyleBackColor = True
        '
        'Ck10
        '
        Me.Ck10.AutoSize = True
        Me.Ck10.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck10.Location = New System.Drawing.Point(12, 141)
        Me.Ck10.Name = "Ck10"
        Me.Ck10.Size = New System.Drawing.Size(61, 17)
        Me.Ck10.TabIndex = 9
        Me.Ck10.Text = "Line 10"
        Me.Ck10.UseVisualStyleBackColor = True
        '
        'Ck09
        '
        Me.Ck09.AutoSize = True
        Me.Ck09.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck09.Location = New System.Drawing.Point(12, 127)
        Me.Ck09.Name = "Ck09"
        Me.Ck09.Size = New System.Drawing.Size(55, 17)
        Me.Ck09.TabIndex = 8
        Me.Ck09.Text = "Line 9"
        Me.Ck09.UseVisualStyleBackColor = True
        '
        'Ck08
        '
        Me.Ck08.AutoSize = True
        Me.Ck08.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck08.Location = New System.Drawing.Point(12, 113)
        Me.Ck08.Name = "Ck08"
        Me.Ck08.Size = New System.Drawing.Size(55, 17)
        Me.Ck08.TabIndex = 7
        Me.Ck08.Text = "Line 8"
        Me.Ck08.UseVisualStyleBackColor = True
        '
        'Ck07
        '
        Me.Ck07.AutoSize = True
        Me.Ck07.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck07.Location = New System.Drawing.Point(12, 99)
        Me.Ck07.Name = "Ck07"
        Me.Ck07.Size = New System.Drawing.Size(55, 17)
        Me.Ck07.TabIndex = 6
        Me.Ck07.Text = "Line 7"
        Me.Ck07.UseVisualStyleBackColor = True
        '
        'Ck06
        '
        Me.Ck06.AutoSize = True
        Me.Ck06.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck06.Location = New System.Drawing.Point(12, 85)
        Me.Ck06.Name = "Ck06"
        Me.Ck06.Size = New System.Drawing.Size(55, 17)
        Me.Ck06.TabIndex = 5
        Me.Ck06.Text = "Line 6"
        Me.Ck06.UseVisualStyleBackColor = True
        '
        'Ck05
        '
        Me.Ck05.AutoSize = True
        Me.Ck05.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck05.Location = New System.Drawing.Point(12, 71)
        Me.Ck05.Name = "Ck05"
        Me.Ck05.Size = New System.Drawing.Size(55, 17)
        Me.Ck05.TabIndex = 4
        Me.Ck05.Text = "Line 5"
        Me.Ck05.UseVisualStyleBackColor = True
        '
        'Ck04
        '
        Me.Ck04.AutoSize = True
        Me.Ck04.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck04.Location = New System.Drawing.Point(12, 57)
        Me.Ck04.Name = "Ck04"
        Me.Ck04.Size = New System.Drawing.Size(55, 17)
        Me.Ck04.TabIndex = 3
        Me.Ck04.Text = "Line 4"
        Me.Ck04.UseVisualStyleBackColor = True
        '
        'Ck03
        '
        Me.Ck03.AutoSize = True
        Me.Ck03.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck03.Location = New System.Drawing.Point(12, 43)
        Me.Ck03.Name = "Ck03"
        Me.Ck03.Size = New System.Drawing.Size(55, 17)
        Me.Ck03.TabIndex = 2
        Me.Ck03.Text = "Line 3"
        Me.Ck03.UseVisualStyleBackColor = True
        '
        'Ck02
        '
        Me.Ck02.AutoSize = True
        Me.Ck02.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck02.Location = New System.Drawing.Point(12, 29)
        Me.Ck02.Name = "Ck02"
        Me.Ck02.Size = New System.Drawing.Size(55, 17)
        Me.Ck02.TabIndex = 1
        Me.Ck02.Text = "Line 2"
        Me.Ck02.UseVisualStyleBackColor = True
        '
        'Ck01
        '
        Me.Ck01.AutoSize = True
        Me.Ck01.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Ck01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck01.Location = New System.Drawing.Point(12, 15)
        Me.Ck01.Name = "Ck01"
        Me.Ck01.Size = New System.Drawing.Size(55, 17)
        Me.Ck01.TabIndex = 0
        Me.Ck01.Text = "Line 1"
        Me.Ck01.UseVisualStyleBackColor = True
        '
        'NUDartxt
        '
        Me.NUDartxt.Location = New System.Drawing.Point(259, 58)
        Me.NUDartxt.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUDartxt.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.NUDartxt.Name = "NUDartxt"
        Me.NUDartxt.ReadOnly = True
        Me.NUDartxt.Size = New System.Drawing.Size(42, 20)
        Me.NUDartxt.TabIndex = 21
        Me.NUDartxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LaRaLwrTxt
        '
        Me.LaRaLwrTxt.AutoSize = True
        Me.LaRaLwrTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaRaLwrTxt.Location = New System.Drawing.Point(9, 61)
        Me.LaRaLwrTxt.Name = "LaRaLwrTxt"
        Me.LaRaLwrTxt.Size = New System.Drawing.Size(230, 13)
        Me.LaRaLwrTxt.TabIndex = 20
        Me.LaRaLwrTxt.Text = "Raise/Lower text in ancestor rectangles (pixels)"
        '
        'TbChtTtl
        '
        Me.TbChtTtl.Location = New System.Drawing.Point(704, 184)
        Me.TbChtTtl.MaxLength = 30
        Me.TbChtTtl.Name = "TbChtTtl"
        Me.TbChtTtl.Size = New System.Drawing.Size(187, 20)
        Me.TbChtTtl.TabIndex = 18
        '
        'LaChtTtl
        '
        Me.LaChtTtl.AutoSize = True
        Me.LaChtTtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaChtTtl.Location = New System.Drawing.Point(601, 187)
        Me.LaChtTtl.Name = "LaChtTtl"
        Me.LaChtTtl.Size = New System.Drawing.Size(101, 13)
        Me.LaChtTtl.TabIndex = 17
        Me.LaChtTtl.Text = "Chart Title (optional)"
        '
        'NUDBdrTh
        '
        Me.NUDBdrTh.Location = New System.Drawing.Point(849, 162)
        Me.NUDBdrTh.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUDBdrTh.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NUDBdrTh.Name = "NUDBdrTh"
        Me.NUDBdrTh.ReadOnly = True
        Me.NUDBdrTh.Size = New System.Drawing.Size(42, 20)
        Me.NUDBdrTh.TabIndex = 5
        Me.NUDBdrTh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDBdrTh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'LaBdrTh
        '
        Me.LaBdrTh.AutoSize = True
        Me.LaBdrTh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaBdrTh.Location = New System.Drawing.Point(601, 165)
        Me.LaBdrTh.Name = "LaBdrTh"
        Me.LaBdrTh.Size = New System.Drawing.Size(153, 13)
        Me.LaBdrTh.TabIndex = 4
        Me.LaBdrTh.Text = "Chart Border Thickness (pixels)"
        '
        'GrpFon
        '
        Me.GrpFon.Controls.Add(Me.TbSizPix)
        Me.GrpFon.Controls.Add(Me.LaSizPix)
        Me.GrpFon.Controls.Add(Me.LaFonSty)
        Me.GrpFon.Controls.Add(Me.TbFonSty)
        Me.GrpFon.Controls.Add(Me.TbActFon)
        Me.GrpFon.Controls.Add(Me.CmdSelFon)
        Me.GrpFon.Controls.Add(Me.LaFonNam)
        Me.GrpFon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpFon.Location = New System.Drawing.Point(12, 120)
        Me.GrpFon.Name = "GrpFon"
        Me.GrpFon.Size = New System.Drawing.Size(289, 109)
        Me.GrpFon.TabIndex = 16
        Me.GrpFon.TabStop = False
        Me.GrpFon.Text = "Active Font (all text)"
        '
        'TbSizPix
        '
        Me.TbSizPix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbSizPix.Location = New System.Drawing.Point(42, 81)
        Me.TbSizPix.Name = "TbSizPix"
        Me.TbSizPix.ReadOnly = True
        Me.TbSizPix.Size = New System.Drawing.Size(41, 20)
        Me.TbSizPix.TabIndex = 18
        Me.TbSizPix.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LaSizPix
        '
        Me.LaSizPix.AutoSize = True
        Me.LaSizPix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaSizPix.Location = New System.Drawing.Point(12, 84)
        Me.LaSizPix.Name = "LaSizPix"
        Me.LaSizPix.Size = New System.Drawing.Size(27, 13)
        Me.LaSizPix.TabIndex = 17
        Me.LaSizPix.Text = "Size"
        '
        'LaFonSty
        '
        Me.LaFonSty.AutoSize = True
        Me.LaFonSty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaFonSty.Location = New System.Drawing.Point(9, 55)
        Me.LaFonSty.Name = "LaFonSty"
        Me.LaFonSty.Size = New System.Drawing.Size(30, 13)
        Me.LaFonSty.TabIndex = 16
        Me.LaFonSty.Text = "Style"
        '
        'TbFonSty
        '
        Me.TbFonSty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbFonSty.Location = New System.Drawing.Point(42, 52)
        Me.TbFonSty.Name = "TbFonSty"
        Me.TbFonSty.ReadOnly = True
        Me.TbFonSty.Size = New System.Drawing.Size(175, 20)
        Me.TbFonSty.TabIndex = 15
        '
        'TbActFon
        '
        Me.TbActFon.Location = New System.Drawing.Point(42, 19)
        Me.TbActFon.MaximumSize = New System.Drawing.Size(239, 30)
        Me.TbActFon.MinimumSize = New System.Drawing.Size(239, 20)
        Me.TbActFon.Name = "TbActFon"
        Me.TbActFon.ReadOnly = True
        Me.TbActFon.Size = New System.Drawing.Size(239, 20)
        Me.TbActFon.TabIndex = 1
        '
        'CmdSelFon
        '
        Me.CmdSelFon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelFon.Location = New System.Drawing.Point(225, 52)
        Me.CmdSelFon.Name = "CmdSelFon"
        Me.CmdSelFon.Size = New System.Drawing.Size(57, 50)
        Me.CmdSelFon.TabIndex = 14
        Me.CmdSelFon.Text = "Select New Font"
        Me.CmdSelFon.UseVisualStyleBackColor = True
        '
        'LaFonNam
        '
        Me.LaFonNam.AutoSize = True
        Me.LaFonNam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaFonNam.Location = New System.Drawing.Point(8, 22)
        Me.LaFonNam.Name = "LaFonNam"
        Me.LaFonNam.Size = New System.Drawing.Size(35, 13)
        Me.LaFonNam.TabIndex = 8
        Me.LaFonNam.Text = "Name"
        '
        'NUDofDLn
        '
        Me.NUDofDLn.Location = New System.Drawing.Point(259, 37)
        Me.NUDofDLn.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NUDofDLn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDofDLn.Name = "NUDofDLn"
        Me.NUDofDLn.ReadOnly = True
        Me.NUDofDLn.Size = New System.Drawing.Size(42, 20)
        Me.NUDofDLn.TabIndex = 3
        Me.NUDofDLn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDofDLn.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'NUDofGen
        '
        Me.NUDofGen.Location = New System.Drawing.Point(259, 16)
        Me.NUDofGen.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NUDofGen.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NUDofGen.Name = "NUDofGen"
        Me.NUDofGen.ReadOnly = True
        Me.NUDofGen.Size = New System.Drawing.Size(42, 20)
        Me.NUDofGen.TabIndex = 2
        Me.NUDofGen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDofGen.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'LaNofDLn
        '
        Me.LaNofDLn.AutoSize = True
        Me.LaNofDLn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaNofDLn.Location = New System.Drawing.Point(9, 40)
        Me.LaNofDLn.Name = "LaNofDLn"
        Me.LaNofDLn.Size = New System.Drawing.Size(242, 13)
        Me.LaNofDLn.TabIndex = 1
        Me.LaNofDLn.Text = "Number of text lines to print in ancestor rectangles"
        '
        'LaNofGen
        '
        Me.LaNofGen.AutoSize = True
        Me.LaNofGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaNofGen.Location = New System.Drawing.Point(9, 19)
        Me.LaNofGen.Name = "LaNofGen"
        Me.LaNofGen.Size = New System.Drawing.Size(249, 13)
        Me.LaNofGen.TabIndex = 0
        Me.LaNofGen.Text = "Number of generations to display (including subject)"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 20
        Me.HScrollBar1.Location = New System.Drawing.Point(24, 534)
        Me.HScrollBar1.Maximum = 200
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(877, 15)
        Me.HScrollBar1.SmallChange = 5
        Me.HScrollBar1.TabIndex = 10
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(911, 316)
        Me.VScrollBar1.Maximum = 200
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(14, 233)
        Me.VScrollBar1.SmallChange = 5
        Me.VScrollBar1.TabIndex = 11
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'LaRedraw
        '
        Me.LaRedraw.AutoSize = True
        Me.LaRedraw.BackColor = System.Drawing.SystemColors.MenuBar
        Me.LaRedraw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LaRedraw.Location = New System.Drawing.Point(680, 6)
        Me.LaRedraw.Name = "LaRedraw"
        Me.LaRedraw.Size = New System.Drawing.Size(314, 13)
        Me.LaRedraw.TabIndex = 27
        Me.LaRedraw.Text = "Click on Chart Area to redraw following changes to Chart Settings"
        '
        'FEILEAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(996, 709)
        Me.Controls.Add(Me.LaRedraw)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.GrpBxXsca)
        Me.Controls.Add(Me.ChtA)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEILEAC"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Rectangle Chart Drawing"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.ChtA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBxXsca.ResumeLayout(False)
        Me.GrpBxXsca.PerformLayout()
        CType(Me.NUDsqz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCol.ResumeLayout(False)
        Me.GrpCol.PerformLayout()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PB0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDell1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDtx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDfosz1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpBxBd.ResumeLayout(False)
        Me.GpBxBd.PerformLayout()
        CType(Me.NUDartxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDBdrTh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFon.ResumeLayout(False)
        Me.GrpFon.PerformLayout()
        CType(Me.NUDofDLn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDofGen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChtA As System.Windows.Forms.PictureBox
    Friend WithEvents GrpBxXsca As System.Windows.Forms.GroupBox
    Friend WithEvents LaNofGen As System.Windows.Forms.Label
    Friend WithEvents LaNofDLn As System.Windows.Forms.Label
    Friend WithEvents NUDofDLn As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDofGen As System.Windows.Forms.NumericUpDown
    Friend WithEvents SaveDisplayedGraphTobmpFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents LaBdrTh As System.Windows.Forms.Label
    Friend WithEvents NUDBdrTh As System.Windows.Forms.NumericUpDown
    Friend WithEvents GrpFon As System.Windows.Forms.GroupBox
    Friend WithEvents TbSizPix As System.Windows.Forms.TextBox
    Friend WithEvents LaSizPix As System.Windows.Forms.Label
    Friend WithEvents LaFonSty As System.Windows.Forms.Label
    Friend WithEvents TbFonSty As System.Windows.Forms.TextBox
    Friend WithEvents TbActFon As System.Windows.Forms.TextBox
    Friend WithEvents CmdSelFon As System.Windows.Forms.Button
    Friend WithEvents LaFonNam As System.Windows.Forms.Label
    Friend WithEvents TbChtTtl As System.Windows.Forms.TextBox
    Friend WithEvents LaChtTtl As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents WholeChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaRaLwrTxt As System.Windows.Forms.Label
    Friend WithEvents NUDartxt As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LaEll As System.Windows.Forms.Label
    Friend WithEvents LaTx1 As System.Windows.Forms.Label
    Friend WithEvents LaFoSz1 As System.Windows.Forms.Label
    Friend WithEvents NUDell1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDtx1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDfosz1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GpBxBd As System.Windows.Forms.GroupBox
    Friend WithEvents Ck12 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck11 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck10 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck09 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck08 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck07 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck06 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck05 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck04 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck03 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck02 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck01 As System.Windows.Forms.CheckBox
    Friend WithEvents ActualSizeChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartDimensionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaRedraw As System.Windows.Forms.Label
    Friend WithEvents KbTLB As System.Windows.Forms.CheckBox
    Friend WithEvents GrpCol As System.Windows.Forms.GroupBox
    Friend WithEvents LaCo5 As System.Windows.Forms.Label
    Friend WithEvents LaCo4 As System.Windows.Forms.Label
    Friend WithEvents LaCo3 As System.Windows.Forms.Label
    Friend WithEvents LaCo2 As System.Windows.Forms.Label
    Friend WithEvents LaCo1 As System.Windows.Forms.Label
    Friend WithEvents PB5 As System.Windows.Forms.PictureBox
    Friend WithEvents PB4 As System.Windows.Forms.PictureBox
    Friend WithEvents PB3 As System.Windows.Forms.PictureBox
    Friend WithEvents PB2 As System.Windows.Forms.PictureBox
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents FontChartSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PB0 As System.Windows.Forms.PictureBox
    Friend WithEvents LaCo0 As System.Windows.Forms.Label
    Friend WithEvents KbShoPL As System.Windows.Forms.CheckBox
    Friend WithEvents LaSqz As System.Windows.Forms.Label
    Friend WithEvents NUDsqz As System.Windows.Forms.NumericUpDown

End Class
