Partial Class frmPlayByPlay
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayByPlay))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuXMLNew = New System.Windows.Forms.MenuItem()
        Me.mnuXMLOpen = New System.Windows.Forms.MenuItem()
        Me.mnuXMLView = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuUndo = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuCut = New System.Windows.Forms.MenuItem()
        Me.mnuCopy = New System.Windows.Forms.MenuItem()
        Me.mnuPaste = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoKOReturn = New System.Windows.Forms.RadioButton()
        Me.rdoAnyPass = New System.Windows.Forms.RadioButton()
        Me.rdoPTReturn = New System.Windows.Forms.RadioButton()
        Me.rdoAnyRun = New System.Windows.Forms.RadioButton()
        Me.rdoSpeedRun = New System.Windows.Forms.RadioButton()
        Me.rdoPowerRun = New System.Windows.Forms.RadioButton()
        Me.rdoLongPass = New System.Windows.Forms.RadioButton()
        Me.rdoDraw = New System.Windows.Forms.RadioButton()
        Me.rdoMediumPass = New System.Windows.Forms.RadioButton()
        Me.rdoScreenPass = New System.Windows.Forms.RadioButton()
        Me.rdoShortPass = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdoField1 = New System.Windows.Forms.RadioButton()
        Me.rdoField2 = New System.Windows.Forms.RadioButton()
        Me.rdoField3 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rdoField6 = New System.Windows.Forms.RadioButton()
        Me.rdoField5 = New System.Windows.Forms.RadioButton()
        Me.rdoField4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoRun10 = New System.Windows.Forms.RadioButton()
        Me.rdoRun1 = New System.Windows.Forms.RadioButton()
        Me.rdoRun9 = New System.Windows.Forms.RadioButton()
        Me.rdoRun2 = New System.Windows.Forms.RadioButton()
        Me.rdoRun8 = New System.Windows.Forms.RadioButton()
        Me.rdoRun3 = New System.Windows.Forms.RadioButton()
        Me.rdoRun7 = New System.Windows.Forms.RadioButton()
        Me.rdoRun4 = New System.Windows.Forms.RadioButton()
        Me.rdoRun6 = New System.Windows.Forms.RadioButton()
        Me.rdoRun5 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoPass11 = New System.Windows.Forms.RadioButton()
        Me.rdoPass1 = New System.Windows.Forms.RadioButton()
        Me.rdoPass10 = New System.Windows.Forms.RadioButton()
        Me.rdoPass2 = New System.Windows.Forms.RadioButton()
        Me.rdoPass9 = New System.Windows.Forms.RadioButton()
        Me.rdoPass3 = New System.Windows.Forms.RadioButton()
        Me.rdoPass8 = New System.Windows.Forms.RadioButton()
        Me.rdoPass4 = New System.Windows.Forms.RadioButton()
        Me.rdoPass7 = New System.Windows.Forms.RadioButton()
        Me.rdoPass5 = New System.Windows.Forms.RadioButton()
        Me.rdoPass6 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoSpeed3 = New System.Windows.Forms.RadioButton()
        Me.rdoSpeed1 = New System.Windows.Forms.RadioButton()
        Me.rdoSpeed2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoScore5 = New System.Windows.Forms.RadioButton()
        Me.rdoScore4 = New System.Windows.Forms.RadioButton()
        Me.rdoScore1 = New System.Windows.Forms.RadioButton()
        Me.rdoScore2 = New System.Windows.Forms.RadioButton()
        Me.rdoScore3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtWeird = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPBP = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFileEnd = New System.Windows.Forms.Button()
        Me.btnFileBegin = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.lblRecord = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoReturn6 = New System.Windows.Forms.RadioButton()
        Me.rdoReturn0 = New System.Windows.Forms.RadioButton()
        Me.rdoReturn5 = New System.Windows.Forms.RadioButton()
        Me.rdoReturn1 = New System.Windows.Forms.RadioButton()
        Me.rdoReturn4 = New System.Windows.Forms.RadioButton()
        Me.rdoReturn3 = New System.Windows.Forms.RadioButton()
        Me.rdoReturn2 = New System.Windows.Forms.RadioButton()
        Me.txtTest = New System.Windows.Forms.TextBox()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtContributor = New System.Windows.Forms.TextBox()
        Me.txtIdentifier = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.grpXML = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtXMLStyle = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnXMLFirst = New System.Windows.Forms.Button()
        Me.btnXMLPrev = New System.Windows.Forms.Button()
        Me.lblXML = New System.Windows.Forms.Label()
        Me.btnXMLLast = New System.Windows.Forms.Button()
        Me.btnXMLNext = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtXMLIdentifier = New System.Windows.Forms.TextBox()
        Me.lblXMLPlayType = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtXMLContributor = New System.Windows.Forms.TextBox()
        Me.lblXMLResult = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtXMLPBP = New System.Windows.Forms.TextBox()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtStyle = New System.Windows.Forms.TextBox()
        Me.btnIdentifier = New System.Windows.Forms.Button()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkOutOfBounds = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbBtnExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.UndoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.grpXML.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.MenuItem2, Me.MenuItem3})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem1, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuXMLNew, Me.mnuXMLOpen, Me.mnuXMLView})
        Me.MenuItem4.Text = "XML"
        '
        'mnuXMLNew
        '
        Me.mnuXMLNew.Index = 0
        Me.mnuXMLNew.Text = "&New XML File"
        '
        'mnuXMLOpen
        '
        Me.mnuXMLOpen.Index = 1
        Me.mnuXMLOpen.Text = "&Open XML File"
        '
        'mnuXMLView
        '
        Me.mnuXMLView.Index = 2
        Me.mnuXMLView.Text = "&View XML File from Web"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.MenuItem5, Me.mnuCut, Me.mnuCopy, Me.mnuPaste})
        Me.MenuItem2.Text = "&Edit"
        '
        'mnuUndo
        '
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Text = "Undo"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'mnuCut
        '
        Me.mnuCut.Index = 2
        Me.mnuCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuCut.Text = "Cut"
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 3
        Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCopy.Text = "Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Index = 4
        Me.mnuPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuPaste.Text = "Paste"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp})
        Me.MenuItem3.Text = "&Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp.Text = "&Help"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(123, 328)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Type of Play"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.rdoKOReturn, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoAnyPass, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoPTReturn, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoAnyRun, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoSpeedRun, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoPowerRun, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoLongPass, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoDraw, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoMediumPass, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoScreenPass, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoShortPass, 0, 5)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 11
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(117, 309)
        Me.TableLayoutPanel2.TabIndex = 210
        '
        'rdoKOReturn
        '
        Me.rdoKOReturn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoKOReturn.Location = New System.Drawing.Point(3, 283)
        Me.rdoKOReturn.Name = "rdoKOReturn"
        Me.rdoKOReturn.Size = New System.Drawing.Size(111, 23)
        Me.rdoKOReturn.TabIndex = 8
        Me.rdoKOReturn.Text = "Kickoff Return"
        '
        'rdoAnyPass
        '
        Me.rdoAnyPass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoAnyPass.Location = New System.Drawing.Point(3, 227)
        Me.rdoAnyPass.Name = "rdoAnyPass"
        Me.rdoAnyPass.Size = New System.Drawing.Size(111, 22)
        Me.rdoAnyPass.TabIndex = 9
        Me.rdoAnyPass.Text = "Any Pass"
        '
        'rdoPTReturn
        '
        Me.rdoPTReturn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPTReturn.Location = New System.Drawing.Point(3, 255)
        Me.rdoPTReturn.Name = "rdoPTReturn"
        Me.rdoPTReturn.Size = New System.Drawing.Size(111, 22)
        Me.rdoPTReturn.TabIndex = 7
        Me.rdoPTReturn.Text = "Punt Return"
        '
        'rdoAnyRun
        '
        Me.rdoAnyRun.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoAnyRun.Location = New System.Drawing.Point(3, 87)
        Me.rdoAnyRun.Name = "rdoAnyRun"
        Me.rdoAnyRun.Size = New System.Drawing.Size(111, 22)
        Me.rdoAnyRun.TabIndex = 10
        Me.rdoAnyRun.Text = "Any Run"
        '
        'rdoSpeedRun
        '
        Me.rdoSpeedRun.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoSpeedRun.Location = New System.Drawing.Point(3, 3)
        Me.rdoSpeedRun.Name = "rdoSpeedRun"
        Me.rdoSpeedRun.Size = New System.Drawing.Size(111, 22)
        Me.rdoSpeedRun.TabIndex = 0
        Me.rdoSpeedRun.Text = "Speed Run"
        '
        'rdoPowerRun
        '
        Me.rdoPowerRun.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPowerRun.Location = New System.Drawing.Point(3, 31)
        Me.rdoPowerRun.Name = "rdoPowerRun"
        Me.rdoPowerRun.Size = New System.Drawing.Size(111, 22)
        Me.rdoPowerRun.TabIndex = 1
        Me.rdoPowerRun.Text = "Power Run"
        '
        'rdoLongPass
        '
        Me.rdoLongPass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoLongPass.Location = New System.Drawing.Point(3, 199)
        Me.rdoLongPass.Name = "rdoLongPass"
        Me.rdoLongPass.Size = New System.Drawing.Size(111, 22)
        Me.rdoLongPass.TabIndex = 6
        Me.rdoLongPass.Text = "Long Pass"
        '
        'rdoDraw
        '
        Me.rdoDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoDraw.Location = New System.Drawing.Point(3, 59)
        Me.rdoDraw.Name = "rdoDraw"
        Me.rdoDraw.Size = New System.Drawing.Size(111, 22)
        Me.rdoDraw.TabIndex = 2
        Me.rdoDraw.Text = "Draw"
        '
        'rdoMediumPass
        '
        Me.rdoMediumPass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoMediumPass.Location = New System.Drawing.Point(3, 171)
        Me.rdoMediumPass.Name = "rdoMediumPass"
        Me.rdoMediumPass.Size = New System.Drawing.Size(111, 22)
        Me.rdoMediumPass.TabIndex = 5
        Me.rdoMediumPass.Text = "Medium Pass"
        '
        'rdoScreenPass
        '
        Me.rdoScreenPass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoScreenPass.Location = New System.Drawing.Point(3, 115)
        Me.rdoScreenPass.Name = "rdoScreenPass"
        Me.rdoScreenPass.Size = New System.Drawing.Size(111, 22)
        Me.rdoScreenPass.TabIndex = 3
        Me.rdoScreenPass.Text = "Screen Pass"
        '
        'rdoShortPass
        '
        Me.rdoShortPass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoShortPass.Location = New System.Drawing.Point(3, 143)
        Me.rdoShortPass.Name = "rdoShortPass"
        Me.rdoShortPass.Size = New System.Drawing.Size(111, 22)
        Me.rdoShortPass.TabIndex = 4
        Me.rdoShortPass.Text = "Short Pass"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Green
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(132, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(123, 328)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Field Position"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.rdoField1, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.rdoField2, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.rdoField3, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.rdoField6, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.rdoField5, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.rdoField4, 0, 3)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 9
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.012151!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.37348!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(117, 309)
        Me.TableLayoutPanel3.TabIndex = 210
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 269)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Offense's End Zone"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdoField1
        '
        Me.rdoField1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoField1.ForeColor = System.Drawing.Color.White
        Me.rdoField1.Location = New System.Drawing.Point(3, 234)
        Me.rdoField1.Name = "rdoField1"
        Me.rdoField1.Size = New System.Drawing.Size(111, 32)
        Me.rdoField1.TabIndex = 5
        Me.rdoField1.Text = "Inside 10 Yardline"
        '
        'rdoField2
        '
        Me.rdoField2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoField2.ForeColor = System.Drawing.Color.White
        Me.rdoField2.Location = New System.Drawing.Point(3, 196)
        Me.rdoField2.Name = "rdoField2"
        Me.rdoField2.Size = New System.Drawing.Size(111, 32)
        Me.rdoField2.TabIndex = 6
        Me.rdoField2.Text = "10-30 Yardline"
        '
        'rdoField3
        '
        Me.rdoField3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoField3.ForeColor = System.Drawing.Color.White
        Me.rdoField3.Location = New System.Drawing.Point(3, 158)
        Me.rdoField3.Name = "rdoField3"
        Me.rdoField3.Size = New System.Drawing.Size(111, 32)
        Me.rdoField3.TabIndex = 7
        Me.rdoField3.Text = "30-50 Yardline"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 3)
        Me.Label3.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 38)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Defense's End Zone"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdoField6
        '
        Me.rdoField6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoField6.ForeColor = System.Drawing.Color.White
        Me.rdoField6.Location = New System.Drawing.Point(3, 41)
        Me.rdoField6.Name = "rdoField6"
        Me.rdoField6.Size = New System.Drawing.Size(111, 32)
        Me.rdoField6.TabIndex = 2
        Me.rdoField6.Text = "Inside 10 Yardline"
        '
        'rdoField5
        '
        Me.rdoField5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoField5.ForeColor = System.Drawing.Color.White
        Me.rdoField5.Location = New System.Drawing.Point(3, 79)
        Me.rdoField5.Name = "rdoField5"
        Me.rdoField5.Size = New System.Drawing.Size(111, 32)
        Me.rdoField5.TabIndex = 3
        Me.rdoField5.Text = "10-30 Yardline"
        '
        'rdoField4
        '
        Me.rdoField4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoField4.ForeColor = System.Drawing.Color.White
        Me.rdoField4.Location = New System.Drawing.Point(3, 117)
        Me.rdoField4.Name = "rdoField4"
        Me.rdoField4.Size = New System.Drawing.Size(111, 32)
        Me.rdoField4.TabIndex = 4
        Me.rdoField4.Text = "30-50 Yardline"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(261, 25)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(123, 328)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Run Result"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun10, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun9, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun2, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun8, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun3, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun7, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun4, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun6, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoRun5, 0, 4)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 10
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(117, 309)
        Me.TableLayoutPanel4.TabIndex = 210
        '
        'rdoRun10
        '
        Me.rdoRun10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun10.Location = New System.Drawing.Point(3, 273)
        Me.rdoRun10.Name = "rdoRun10"
        Me.rdoRun10.Size = New System.Drawing.Size(111, 33)
        Me.rdoRun10.TabIndex = 9
        Me.rdoRun10.Text = "Tackled for Loss"
        '
        'rdoRun1
        '
        Me.rdoRun1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun1.Location = New System.Drawing.Point(3, 3)
        Me.rdoRun1.Name = "rdoRun1"
        Me.rdoRun1.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun1.TabIndex = 0
        Me.rdoRun1.Text = "Not Applicable"
        '
        'rdoRun9
        '
        Me.rdoRun9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun9.Location = New System.Drawing.Point(3, 243)
        Me.rdoRun9.Name = "rdoRun9"
        Me.rdoRun9.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun9.TabIndex = 8
        Me.rdoRun9.Text = "Touchdown!"
        '
        'rdoRun2
        '
        Me.rdoRun2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun2.Location = New System.Drawing.Point(3, 33)
        Me.rdoRun2.Name = "rdoRun2"
        Me.rdoRun2.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun2.TabIndex = 1
        Me.rdoRun2.Text = "No Gain"
        '
        'rdoRun8
        '
        Me.rdoRun8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun8.Location = New System.Drawing.Point(3, 213)
        Me.rdoRun8.Name = "rdoRun8"
        Me.rdoRun8.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun8.TabIndex = 7
        Me.rdoRun8.Text = "Fumble"
        '
        'rdoRun3
        '
        Me.rdoRun3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun3.Location = New System.Drawing.Point(3, 63)
        Me.rdoRun3.Name = "rdoRun3"
        Me.rdoRun3.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun3.TabIndex = 2
        Me.rdoRun3.Text = "1-2 Yards"
        '
        'rdoRun7
        '
        Me.rdoRun7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun7.Location = New System.Drawing.Point(3, 183)
        Me.rdoRun7.Name = "rdoRun7"
        Me.rdoRun7.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun7.TabIndex = 6
        Me.rdoRun7.Text = "31+ Yards"
        '
        'rdoRun4
        '
        Me.rdoRun4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun4.Location = New System.Drawing.Point(3, 93)
        Me.rdoRun4.Name = "rdoRun4"
        Me.rdoRun4.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun4.TabIndex = 3
        Me.rdoRun4.Text = "3-5 yards"
        '
        'rdoRun6
        '
        Me.rdoRun6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun6.Location = New System.Drawing.Point(3, 153)
        Me.rdoRun6.Name = "rdoRun6"
        Me.rdoRun6.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun6.TabIndex = 5
        Me.rdoRun6.Text = "11-30 Yards"
        '
        'rdoRun5
        '
        Me.rdoRun5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRun5.Location = New System.Drawing.Point(3, 123)
        Me.rdoRun5.Name = "rdoRun5"
        Me.rdoRun5.Size = New System.Drawing.Size(111, 24)
        Me.rdoRun5.TabIndex = 4
        Me.rdoRun5.Text = "6-10 Yards"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(390, 25)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(123, 328)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pass Result"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass11, 0, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass1, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass10, 0, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass2, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass9, 0, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass3, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass8, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass4, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass7, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass5, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoPass6, 0, 5)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 12
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(117, 309)
        Me.TableLayoutPanel5.TabIndex = 210
        '
        'rdoPass11
        '
        Me.rdoPass11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass11.Location = New System.Drawing.Point(3, 253)
        Me.rdoPass11.Name = "rdoPass11"
        Me.rdoPass11.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass11.TabIndex = 10
        Me.rdoPass11.Text = "Intercepted"
        Me.rdoPass11.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'rdoPass1
        '
        Me.rdoPass1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass1.Location = New System.Drawing.Point(3, 3)
        Me.rdoPass1.Name = "rdoPass1"
        Me.rdoPass1.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass1.TabIndex = 0
        Me.rdoPass1.Text = "Not Applicable"
        '
        'rdoPass10
        '
        Me.rdoPass10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass10.Location = New System.Drawing.Point(3, 228)
        Me.rdoPass10.Name = "rdoPass10"
        Me.rdoPass10.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass10.TabIndex = 9
        Me.rdoPass10.Text = "Incomplete"
        '
        'rdoPass2
        '
        Me.rdoPass2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass2.Location = New System.Drawing.Point(3, 28)
        Me.rdoPass2.Name = "rdoPass2"
        Me.rdoPass2.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass2.TabIndex = 1
        Me.rdoPass2.Text = "Short Gain"
        '
        'rdoPass9
        '
        Me.rdoPass9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass9.Location = New System.Drawing.Point(3, 203)
        Me.rdoPass9.Name = "rdoPass9"
        Me.rdoPass9.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass9.TabIndex = 8
        Me.rdoPass9.Text = "Sack"
        '
        'rdoPass3
        '
        Me.rdoPass3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass3.Location = New System.Drawing.Point(3, 53)
        Me.rdoPass3.Name = "rdoPass3"
        Me.rdoPass3.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass3.TabIndex = 2
        Me.rdoPass3.Text = "7-20 Yards"
        '
        'rdoPass8
        '
        Me.rdoPass8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass8.Location = New System.Drawing.Point(3, 178)
        Me.rdoPass8.Name = "rdoPass8"
        Me.rdoPass8.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass8.TabIndex = 7
        Me.rdoPass8.Text = "Touchdown!"
        Me.rdoPass8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'rdoPass4
        '
        Me.rdoPass4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass4.Location = New System.Drawing.Point(3, 78)
        Me.rdoPass4.Name = "rdoPass4"
        Me.rdoPass4.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass4.TabIndex = 3
        Me.rdoPass4.Text = "20-40 Yards"
        '
        'rdoPass7
        '
        Me.rdoPass7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass7.Location = New System.Drawing.Point(3, 153)
        Me.rdoPass7.Name = "rdoPass7"
        Me.rdoPass7.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass7.TabIndex = 6
        Me.rdoPass7.Text = "Fumble"
        '
        'rdoPass5
        '
        Me.rdoPass5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass5.Location = New System.Drawing.Point(3, 103)
        Me.rdoPass5.Name = "rdoPass5"
        Me.rdoPass5.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass5.TabIndex = 4
        Me.rdoPass5.Text = "40-50 Yards"
        '
        'rdoPass6
        '
        Me.rdoPass6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPass6.Location = New System.Drawing.Point(3, 128)
        Me.rdoPass6.Name = "rdoPass6"
        Me.rdoPass6.Size = New System.Drawing.Size(111, 19)
        Me.rdoPass6.TabIndex = 5
        Me.rdoPass6.Text = "50+ Yards"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(3, 216)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(117, 109)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Speed Setting"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.rdoSpeed3, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.rdoSpeed1, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.rdoSpeed2, 0, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 4
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(111, 90)
        Me.TableLayoutPanel8.TabIndex = 211
        '
        'rdoSpeed3
        '
        Me.rdoSpeed3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoSpeed3.Location = New System.Drawing.Point(3, 47)
        Me.rdoSpeed3.Name = "rdoSpeed3"
        Me.rdoSpeed3.Size = New System.Drawing.Size(105, 16)
        Me.rdoSpeed3.TabIndex = 2
        Me.rdoSpeed3.Text = "Slow Down"
        '
        'rdoSpeed1
        '
        Me.rdoSpeed1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoSpeed1.Location = New System.Drawing.Point(3, 3)
        Me.rdoSpeed1.Name = "rdoSpeed1"
        Me.rdoSpeed1.Size = New System.Drawing.Size(105, 16)
        Me.rdoSpeed1.TabIndex = 3
        Me.rdoSpeed1.Text = "Normal"
        '
        'rdoSpeed2
        '
        Me.rdoSpeed2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoSpeed2.Location = New System.Drawing.Point(3, 25)
        Me.rdoSpeed2.Name = "rdoSpeed2"
        Me.rdoSpeed2.Size = New System.Drawing.Size(105, 16)
        Me.rdoSpeed2.TabIndex = 1
        Me.rdoSpeed2.Text = "Hurry Up"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel9)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(648, 25)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(123, 328)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Score Situation"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.rdoScore5, 0, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoScore4, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoScore1, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoScore2, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoScore3, 0, 2)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 6
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(117, 309)
        Me.TableLayoutPanel9.TabIndex = 210
        '
        'rdoScore5
        '
        Me.rdoScore5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoScore5.Location = New System.Drawing.Point(3, 207)
        Me.rdoScore5.Name = "rdoScore5"
        Me.rdoScore5.Size = New System.Drawing.Size(111, 45)
        Me.rdoScore5.TabIndex = 4
        Me.rdoScore5.Text = "Ahead Late"
        '
        'rdoScore4
        '
        Me.rdoScore4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoScore4.Location = New System.Drawing.Point(3, 156)
        Me.rdoScore4.Name = "rdoScore4"
        Me.rdoScore4.Size = New System.Drawing.Size(111, 45)
        Me.rdoScore4.TabIndex = 5
        Me.rdoScore4.Text = "Ahead Early"
        '
        'rdoScore1
        '
        Me.rdoScore1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoScore1.Location = New System.Drawing.Point(3, 3)
        Me.rdoScore1.Name = "rdoScore1"
        Me.rdoScore1.Size = New System.Drawing.Size(111, 45)
        Me.rdoScore1.TabIndex = 3
        Me.rdoScore1.Text = "Close"
        '
        'rdoScore2
        '
        Me.rdoScore2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoScore2.Location = New System.Drawing.Point(3, 54)
        Me.rdoScore2.Name = "rdoScore2"
        Me.rdoScore2.Size = New System.Drawing.Size(111, 45)
        Me.rdoScore2.TabIndex = 1
        Me.rdoScore2.Text = "Behind Early"
        '
        'rdoScore3
        '
        Me.rdoScore3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoScore3.Location = New System.Drawing.Point(3, 105)
        Me.rdoScore3.Name = "rdoScore3"
        Me.rdoScore3.Size = New System.Drawing.Size(111, 45)
        Me.rdoScore3.TabIndex = 2
        Me.rdoScore3.Text = "Behind Late"
        '
        'GroupBox7
        '
        Me.TableLayoutPanel10.SetColumnSpan(Me.GroupBox7, 2)
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel11)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 219)
        Me.GroupBox7.Name = "GroupBox7"
        Me.TableLayoutPanel10.SetRowSpan(Me.GroupBox7, 2)
        Me.GroupBox7.Size = New System.Drawing.Size(75, 44)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Weird Play Code"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.txtWeird, 0, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(69, 25)
        Me.TableLayoutPanel11.TabIndex = 0
        '
        'txtWeird
        '
        Me.txtWeird.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWeird.Location = New System.Drawing.Point(3, 3)
        Me.txtWeird.Name = "txtWeird"
        Me.txtWeird.Size = New System.Drawing.Size(63, 20)
        Me.txtWeird.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(438, 29)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Play by Play Script:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPBP
        '
        Me.txtPBP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.SetColumnSpan(Me.txtPBP, 2)
        Me.txtPBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPBP.Location = New System.Drawing.Point(3, 32)
        Me.txtPBP.Multiline = True
        Me.txtPBP.Name = "txtPBP"
        Me.TableLayoutPanel14.SetRowSpan(Me.txtPBP, 3)
        Me.txtPBP.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPBP.Size = New System.Drawing.Size(438, 162)
        Me.txtPBP.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.SetColumnSpan(Me.Label6, 2)
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(438, 17)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Codes:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.SetColumnSpan(Me.ListBox1, 6)
        Me.ListBox1.ColumnWidth = 150
        Me.ListBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.ListBox1.Items.AddRange(New Object() {"BC = ball carrier  ", "QN = Quarterback  ", "IX = Initial Receiver  ", "DF = Defender  ", "YX = Yard Line                           ", "FM = Formation  ", "FX = Offensive Team  ", "DX = Defensive Team  ", "DN = Down  ", "TG = To Go                            ", "YG = Yardage Gained  ", "PN = Play Name  ", "NDN = New Down  ", "NYX = New Yard Line  ", "BZ = Blitz     ", "D00-D10 = Defense Names  ", "O00-O10 = Offense Names  ", "XTM = Time ", "XQT = Quarter ", "XSC = Score  ", "XSK = Pass Rusher  ", "NTG = New To Go", "DPX = Defender in Proximity"})
        Me.ListBox1.Location = New System.Drawing.Point(3, 217)
        Me.ListBox1.MultiColumn = True
        Me.ListBox1.Name = "ListBox1"
        Me.TableLayoutPanel14.SetRowSpan(Me.ListBox1, 2)
        Me.ListBox1.Size = New System.Drawing.Size(1163, 69)
        Me.ListBox1.TabIndex = 11
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.txtSearch, 5)
        Me.txtSearch.Location = New System.Drawing.Point(3, 111)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(309, 20)
        Me.txtSearch.TabIndex = 175
        '
        'btnFileEnd
        '
        Me.btnFileEnd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFileEnd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnFileEnd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnFileEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileEnd.Image = CType(resources.GetObject("btnFileEnd.Image"), System.Drawing.Image)
        Me.btnFileEnd.Location = New System.Drawing.Point(318, 3)
        Me.btnFileEnd.Name = "btnFileEnd"
        Me.btnFileEnd.Size = New System.Drawing.Size(60, 30)
        Me.btnFileEnd.TabIndex = 180
        '
        'btnFileBegin
        '
        Me.btnFileBegin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFileBegin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnFileBegin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnFileBegin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileBegin.Image = CType(resources.GetObject("btnFileBegin.Image"), System.Drawing.Image)
        Me.btnFileBegin.Location = New System.Drawing.Point(3, 3)
        Me.btnFileBegin.Name = "btnFileBegin"
        Me.btnFileBegin.Size = New System.Drawing.Size(57, 30)
        Me.btnFileBegin.TabIndex = 179
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.ProgressBar1, 6)
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 147)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(375, 30)
        Me.ProgressBar1.TabIndex = 178
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(318, 111)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 30)
        Me.btnSearch.TabIndex = 177
        Me.btnSearch.Text = "Go"
        '
        'Label50
        '
        Me.Label50.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.Label50, 3)
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 72)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(183, 36)
        Me.Label50.TabIndex = 176
        Me.Label50.Text = "Search:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.HScrollBar1, 6)
        Me.HScrollBar1.Location = New System.Drawing.Point(0, 36)
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(381, 36)
        Me.HScrollBar1.TabIndex = 172
        Me.HScrollBar1.Value = 1
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(255, 3)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(57, 30)
        Me.btnNext.TabIndex = 171
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(66, 3)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(57, 30)
        Me.btnPrev.TabIndex = 170
        '
        'lblRecord
        '
        Me.lblRecord.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.lblRecord, 2)
        Me.lblRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecord.ForeColor = System.Drawing.Color.Red
        Me.lblRecord.Location = New System.Drawing.Point(129, 0)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(120, 36)
        Me.lblRecord.TabIndex = 169
        Me.lblRecord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(960, 672)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 24)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = "Label5"
        Me.Label5.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(318, 183)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(60, 30)
        Me.btnNew.TabIndex = 182
        Me.btnNew.Text = "New"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "help_org.chm"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Clear List.bmp")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(117, 207)
        Me.GroupBox8.TabIndex = 184
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Return Result"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.rdoReturn6, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.rdoReturn0, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.rdoReturn5, 0, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.rdoReturn1, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.rdoReturn4, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.rdoReturn3, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.rdoReturn2, 0, 2)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 8
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(111, 188)
        Me.TableLayoutPanel6.TabIndex = 210
        '
        'rdoReturn6
        '
        Me.rdoReturn6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReturn6.Location = New System.Drawing.Point(3, 141)
        Me.rdoReturn6.Name = "rdoReturn6"
        Me.rdoReturn6.Size = New System.Drawing.Size(105, 17)
        Me.rdoReturn6.TabIndex = 7
        Me.rdoReturn6.Text = "Fair Catch"
        '
        'rdoReturn0
        '
        Me.rdoReturn0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReturn0.Location = New System.Drawing.Point(3, 3)
        Me.rdoReturn0.Name = "rdoReturn0"
        Me.rdoReturn0.Size = New System.Drawing.Size(105, 17)
        Me.rdoReturn0.TabIndex = 3
        Me.rdoReturn0.Text = "Not Applicable"
        '
        'rdoReturn5
        '
        Me.rdoReturn5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReturn5.Location = New System.Drawing.Point(3, 118)
        Me.rdoReturn5.Name = "rdoReturn5"
        Me.rdoReturn5.Size = New System.Drawing.Size(105, 17)
        Me.rdoReturn5.TabIndex = 6
        Me.rdoReturn5.Text = "Fumble"
        '
        'rdoReturn1
        '
        Me.rdoReturn1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReturn1.Location = New System.Drawing.Point(3, 26)
        Me.rdoReturn1.Name = "rdoReturn1"
        Me.rdoReturn1.Size = New System.Drawing.Size(105, 17)
        Me.rdoReturn1.TabIndex = 1
        Me.rdoReturn1.Text = "Short Gain"
        '
        'rdoReturn4
        '
        Me.rdoReturn4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReturn4.Location = New System.Drawing.Point(3, 95)
        Me.rdoReturn4.Name = "rdoReturn4"
        Me.rdoReturn4.Size = New System.Drawing.Size(105, 17)
        Me.rdoReturn4.TabIndex = 4
        Me.rdoReturn4.Text = "Touchdown"
        '
        'rdoReturn3
        '
        Me.rdoReturn3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReturn3.Location = New System.Drawing.Point(3, 72)
        Me.rdoReturn3.Name = "rdoReturn3"
        Me.rdoReturn3.Size = New System.Drawing.Size(105, 17)
        Me.rdoReturn3.TabIndex = 5
        Me.rdoReturn3.Text = "Long Gain"
        '
        'rdoReturn2
        '
        Me.rdoReturn2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReturn2.Location = New System.Drawing.Point(3, 49)
        Me.rdoReturn2.Name = "rdoReturn2"
        Me.rdoReturn2.Size = New System.Drawing.Size(105, 17)
        Me.rdoReturn2.TabIndex = 2
        Me.rdoReturn2.Text = "Decent Gain"
        '
        'txtTest
        '
        Me.txtTest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.SetColumnSpan(Me.txtTest, 2)
        Me.txtTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTest.ForeColor = System.Drawing.Color.Firebrick
        Me.txtTest.Location = New System.Drawing.Point(447, 32)
        Me.txtTest.Multiline = True
        Me.txtTest.Name = "txtTest"
        Me.TableLayoutPanel14.SetRowSpan(Me.txtTest, 3)
        Me.txtTest.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTest.Size = New System.Drawing.Size(274, 162)
        Me.txtTest.TabIndex = 185
        '
        'btnTest
        '
        Me.btnTest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnTest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest.Location = New System.Drawing.Point(669, 3)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(33, 15)
        Me.btnTest.TabIndex = 186
        Me.btnTest.Text = "Test"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(447, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(216, 29)
        Me.Label7.TabIndex = 187
        Me.Label7.Text = "Test Results:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.Label8, 2)
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(129, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 36)
        Me.Label8.TabIndex = 188
        Me.Label8.Text = "Contributor:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtContributor
        '
        Me.txtContributor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.txtContributor, 2)
        Me.txtContributor.Location = New System.Drawing.Point(255, 219)
        Me.txtContributor.MaxLength = 3
        Me.txtContributor.Name = "txtContributor"
        Me.txtContributor.Size = New System.Drawing.Size(123, 20)
        Me.txtContributor.TabIndex = 189
        Me.ToolTip1.SetToolTip(Me.txtContributor, "Enter your initials (3 characters) here.")
        '
        'txtIdentifier
        '
        Me.txtIdentifier.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdentifier.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel10.SetColumnSpan(Me.txtIdentifier, 2)
        Me.txtIdentifier.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdentifier.Location = New System.Drawing.Point(255, 255)
        Me.txtIdentifier.MaxLength = 14
        Me.txtIdentifier.Name = "txtIdentifier"
        Me.txtIdentifier.ReadOnly = True
        Me.txtIdentifier.Size = New System.Drawing.Size(123, 18)
        Me.txtIdentifier.TabIndex = 191
        Me.txtIdentifier.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIdentifier, "You cannot edit this value.  It is generated automatically to differentiate betwe" & _
                "en PBP records.")
        '
        'OpenFileDialog1
        '
        '
        'SaveFileDialog1
        '
        '
        'grpXML
        '
        Me.grpXML.BackColor = System.Drawing.Color.Khaki
        Me.TableLayoutPanel14.SetColumnSpan(Me.grpXML, 2)
        Me.grpXML.Controls.Add(Me.TableLayoutPanel12)
        Me.grpXML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpXML.Enabled = False
        Me.grpXML.Location = New System.Drawing.Point(727, 3)
        Me.grpXML.Name = "grpXML"
        Me.TableLayoutPanel14.SetRowSpan(Me.grpXML, 5)
        Me.grpXML.Size = New System.Drawing.Size(439, 208)
        Me.grpXML.TabIndex = 192
        Me.grpXML.TabStop = False
        Me.grpXML.Text = "XML Active File:  None"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 4
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.txtXMLStyle, 3, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.TableLayoutPanel13, 2, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Label16, 2, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.txtXMLIdentifier, 3, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.lblXMLPlayType, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.Label10, 2, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.Label13, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.txtXMLContributor, 3, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.lblXMLResult, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.Label11, 2, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.Label14, 0, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.txtXMLPBP, 0, 5)
        Me.TableLayoutPanel12.Controls.Add(Me.btnImport, 2, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.btnExport, 2, 6)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 8
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.60465!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(433, 189)
        Me.TableLayoutPanel12.TabIndex = 210
        '
        'txtXMLStyle
        '
        Me.txtXMLStyle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtXMLStyle.BackColor = System.Drawing.Color.White
        Me.txtXMLStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXMLStyle.Location = New System.Drawing.Point(327, 80)
        Me.txtXMLStyle.MaxLength = 15
        Me.txtXMLStyle.Name = "txtXMLStyle"
        Me.txtXMLStyle.Size = New System.Drawing.Size(103, 20)
        Me.txtXMLStyle.TabIndex = 210
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 6
        Me.TableLayoutPanel12.SetColumnSpan(Me.TableLayoutPanel13, 2)
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel13.Controls.Add(Me.btnXMLFirst, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.btnXMLPrev, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.lblXML, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.btnXMLLast, 5, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.btnXMLNext, 4, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(216, 0)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(136, 23)
        Me.TableLayoutPanel13.TabIndex = 211
        '
        'btnXMLFirst
        '
        Me.btnXMLFirst.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXMLFirst.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnXMLFirst.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnXMLFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnXMLFirst.Image = CType(resources.GetObject("btnXMLFirst.Image"), System.Drawing.Image)
        Me.btnXMLFirst.Location = New System.Drawing.Point(3, 3)
        Me.btnXMLFirst.Name = "btnXMLFirst"
        Me.btnXMLFirst.Size = New System.Drawing.Size(16, 17)
        Me.btnXMLFirst.TabIndex = 207
        '
        'btnXMLPrev
        '
        Me.btnXMLPrev.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXMLPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnXMLPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnXMLPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnXMLPrev.Image = CType(resources.GetObject("btnXMLPrev.Image"), System.Drawing.Image)
        Me.btnXMLPrev.Location = New System.Drawing.Point(25, 3)
        Me.btnXMLPrev.Name = "btnXMLPrev"
        Me.btnXMLPrev.Size = New System.Drawing.Size(16, 17)
        Me.btnXMLPrev.TabIndex = 204
        '
        'lblXML
        '
        Me.lblXML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel13.SetColumnSpan(Me.lblXML, 2)
        Me.lblXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXML.ForeColor = System.Drawing.Color.Red
        Me.lblXML.Location = New System.Drawing.Point(47, 0)
        Me.lblXML.Name = "lblXML"
        Me.lblXML.Size = New System.Drawing.Size(38, 23)
        Me.lblXML.TabIndex = 203
        Me.lblXML.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnXMLLast
        '
        Me.btnXMLLast.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXMLLast.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnXMLLast.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnXMLLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnXMLLast.Image = CType(resources.GetObject("btnXMLLast.Image"), System.Drawing.Image)
        Me.btnXMLLast.Location = New System.Drawing.Point(113, 3)
        Me.btnXMLLast.Name = "btnXMLLast"
        Me.btnXMLLast.Size = New System.Drawing.Size(20, 17)
        Me.btnXMLLast.TabIndex = 208
        '
        'btnXMLNext
        '
        Me.btnXMLNext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXMLNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnXMLNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnXMLNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnXMLNext.Image = CType(resources.GetObject("btnXMLNext.Image"), System.Drawing.Image)
        Me.btnXMLNext.Location = New System.Drawing.Point(91, 3)
        Me.btnXMLNext.Name = "btnXMLNext"
        Me.btnXMLNext.Size = New System.Drawing.Size(16, 17)
        Me.btnXMLNext.TabIndex = 205
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(219, 77)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 21)
        Me.Label16.TabIndex = 209
        Me.Label16.Text = "Style:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(210, 35)
        Me.Label12.TabIndex = 197
        Me.Label12.Text = "Play Type:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtXMLIdentifier
        '
        Me.txtXMLIdentifier.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtXMLIdentifier.BackColor = System.Drawing.Color.White
        Me.txtXMLIdentifier.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXMLIdentifier.Location = New System.Drawing.Point(327, 59)
        Me.txtXMLIdentifier.MaxLength = 14
        Me.txtXMLIdentifier.Name = "txtXMLIdentifier"
        Me.txtXMLIdentifier.ReadOnly = True
        Me.txtXMLIdentifier.Size = New System.Drawing.Size(103, 18)
        Me.txtXMLIdentifier.TabIndex = 195
        Me.txtXMLIdentifier.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblXMLPlayType
        '
        Me.lblXMLPlayType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.SetColumnSpan(Me.lblXMLPlayType, 2)
        Me.lblXMLPlayType.ForeColor = System.Drawing.Color.Firebrick
        Me.lblXMLPlayType.Location = New System.Drawing.Point(3, 35)
        Me.lblXMLPlayType.Name = "lblXMLPlayType"
        Me.lblXMLPlayType.Size = New System.Drawing.Size(210, 21)
        Me.lblXMLPlayType.TabIndex = 196
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(219, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 21)
        Me.Label10.TabIndex = 194
        Me.Label10.Text = "Identifier:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.SetColumnSpan(Me.Label13, 2)
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(210, 21)
        Me.Label13.TabIndex = 199
        Me.Label13.Text = "Result:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtXMLContributor
        '
        Me.txtXMLContributor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtXMLContributor.BackColor = System.Drawing.Color.White
        Me.txtXMLContributor.Location = New System.Drawing.Point(327, 38)
        Me.txtXMLContributor.MaxLength = 3
        Me.txtXMLContributor.Name = "txtXMLContributor"
        Me.txtXMLContributor.ReadOnly = True
        Me.txtXMLContributor.Size = New System.Drawing.Size(103, 20)
        Me.txtXMLContributor.TabIndex = 193
        '
        'lblXMLResult
        '
        Me.lblXMLResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.SetColumnSpan(Me.lblXMLResult, 2)
        Me.lblXMLResult.ForeColor = System.Drawing.Color.Firebrick
        Me.lblXMLResult.Location = New System.Drawing.Point(3, 77)
        Me.lblXMLResult.Name = "lblXMLResult"
        Me.lblXMLResult.Size = New System.Drawing.Size(210, 21)
        Me.lblXMLResult.TabIndex = 198
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(219, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 21)
        Me.Label11.TabIndex = 192
        Me.Label11.Text = "Contributor:"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.SetColumnSpan(Me.Label14, 2)
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(210, 21)
        Me.Label14.TabIndex = 201
        Me.Label14.Text = "Play by Play Script:"
        '
        'txtXMLPBP
        '
        Me.TableLayoutPanel12.SetColumnSpan(Me.txtXMLPBP, 2)
        Me.txtXMLPBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXMLPBP.Location = New System.Drawing.Point(3, 122)
        Me.txtXMLPBP.Multiline = True
        Me.txtXMLPBP.Name = "txtXMLPBP"
        Me.txtXMLPBP.ReadOnly = True
        Me.TableLayoutPanel12.SetRowSpan(Me.txtXMLPBP, 3)
        Me.txtXMLPBP.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtXMLPBP.Size = New System.Drawing.Size(131, 43)
        Me.txtXMLPBP.TabIndex = 200
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel12.SetColumnSpan(Me.btnImport, 2)
        Me.btnImport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Location = New System.Drawing.Point(219, 101)
        Me.btnImport.Name = "btnImport"
        Me.TableLayoutPanel12.SetRowSpan(Me.btnImport, 2)
        Me.btnImport.Size = New System.Drawing.Size(211, 36)
        Me.btnImport.TabIndex = 202
        Me.btnImport.Text = "Merge this play to the PBP Database"
        Me.ToolTip1.SetToolTip(Me.btnImport, "Import this XML PBP record to the your master PBP database")
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel12.SetColumnSpan(Me.btnExport, 2)
        Me.btnExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Location = New System.Drawing.Point(219, 143)
        Me.btnExport.Name = "btnExport"
        Me.TableLayoutPanel12.SetRowSpan(Me.btnExport, 2)
        Me.btnExport.Size = New System.Drawing.Size(211, 43)
        Me.btnExport.TabIndex = 203
        Me.btnExport.Text = "Export this play from PBP Database to XML File"
        Me.ToolTip1.SetToolTip(Me.btnExport, "Export this PBP record to open XML file")
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'txtStyle
        '
        Me.txtStyle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStyle.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel10.SetColumnSpan(Me.txtStyle, 2)
        Me.txtStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.Location = New System.Drawing.Point(255, 291)
        Me.txtStyle.MaxLength = 15
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(123, 20)
        Me.txtStyle.TabIndex = 205
        Me.ToolTip1.SetToolTip(Me.txtStyle, "Enter a style if your PBP is meant to emulate a certain announcer.")
        '
        'btnIdentifier
        '
        Me.btnIdentifier.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.btnIdentifier, 2)
        Me.btnIdentifier.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnIdentifier.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnIdentifier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIdentifier.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIdentifier.Location = New System.Drawing.Point(129, 255)
        Me.btnIdentifier.Name = "btnIdentifier"
        Me.btnIdentifier.Size = New System.Drawing.Size(120, 30)
        Me.btnIdentifier.TabIndex = 207
        Me.btnIdentifier.Text = "Identifier:"
        Me.ToolTip1.SetToolTip(Me.btnIdentifier, "Click here to change the PBP's identifier.")
        '
        'btnGenerate
        '
        Me.btnGenerate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.btnGenerate, 2)
        Me.btnGenerate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnGenerate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerate.Location = New System.Drawing.Point(3, 291)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(120, 34)
        Me.btnGenerate.TabIndex = 206
        Me.btnGenerate.Text = "Generate"
        Me.ToolTip1.SetToolTip(Me.btnGenerate, "Generate")
        Me.btnGenerate.Visible = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.Label15, 2)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(129, 288)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 40)
        Me.Label15.TabIndex = 204
        Me.Label15.Text = "Style:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkOutOfBounds
        '
        Me.chkOutOfBounds.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.SetColumnSpan(Me.chkOutOfBounds, 2)
        Me.chkOutOfBounds.Location = New System.Drawing.Point(3, 183)
        Me.chkOutOfBounds.Name = "chkOutOfBounds"
        Me.chkOutOfBounds.Size = New System.Drawing.Size(120, 30)
        Me.chkOutOfBounds.TabIndex = 208
        Me.chkOutOfBounds.Text = "Out of Bounds"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 12
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.602305!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.602305!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.83283!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.299939!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel14, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox6, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel7, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel10, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.02041!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.46939!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.46939!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.040816!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1199, 677)
        Me.TableLayoutPanel1.TabIndex = 209
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.ColumnCount = 6
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel14, 11)
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.99296!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.99295!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.99295!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.033133!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.99295!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.99504!))
        Me.TableLayoutPanel14.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.txtPBP, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.txtTest, 2, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.grpXML, 4, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.ListBox1, 0, 5)
        Me.TableLayoutPanel14.Controls.Add(Me.Label7, 2, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.btnTest, 3, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(3, 359)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 7
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel14, 2)
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.3929!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.80355!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.80355!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.80355!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.3929!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.80355!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(1169, 300)
        Me.TableLayoutPanel14.TabIndex = 210
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox5, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox8, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(519, 25)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(123, 328)
        Me.TableLayoutPanel7.TabIndex = 210
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 6
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel10, 3)
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel10.Controls.Add(Me.btnFileBegin, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.btnPrev, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.chkOutOfBounds, 0, 5)
        Me.TableLayoutPanel10.Controls.Add(Me.lblRecord, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.btnNext, 4, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.btnFileEnd, 5, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.HScrollBar1, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label50, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.txtSearch, 0, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.btnSearch, 5, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.ProgressBar1, 0, 4)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox7, 0, 6)
        Me.TableLayoutPanel10.Controls.Add(Me.btnNew, 5, 5)
        Me.TableLayoutPanel10.Controls.Add(Me.btnGenerate, 0, 8)
        Me.TableLayoutPanel10.Controls.Add(Me.Label8, 2, 6)
        Me.TableLayoutPanel10.Controls.Add(Me.btnIdentifier, 2, 7)
        Me.TableLayoutPanel10.Controls.Add(Me.Label15, 2, 8)
        Me.TableLayoutPanel10.Controls.Add(Me.txtStyle, 4, 8)
        Me.TableLayoutPanel10.Controls.Add(Me.txtIdentifier, 4, 7)
        Me.TableLayoutPanel10.Controls.Add(Me.txtContributor, 4, 6)
        Me.TableLayoutPanel10.Controls.Add(Me.Button1, 5, 2)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(791, 25)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 9
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(381, 328)
        Me.TableLayoutPanel10.TabIndex = 210
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(318, 75)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 20)
        Me.Button1.TabIndex = 209
        Me.Button1.Text = "prog"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 6)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnExit, Me.ToolStripSeparator1, Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.toolStripSeparator2, Me.HelpToolStripButton, Me.UndoToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(774, 22)
        Me.ToolStrip1.TabIndex = 211
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbBtnExit
        '
        Me.tbBtnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnExit.Image = CType(resources.GetObject("tbBtnExit.Image"), System.Drawing.Image)
        Me.tbBtnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnExit.Name = "tbBtnExit"
        Me.tbBtnExit.Size = New System.Drawing.Size(23, 19)
        Me.tbBtnExit.Text = "tbBtnExit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 22)
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.NewToolStripButton.Text = "&New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.OpenToolStripButton.Text = "&Open"
        Me.OpenToolStripButton.Visible = False
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.PrintToolStripButton.Text = "&Print"
        Me.PrintToolStripButton.Visible = False
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 22)
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.CutToolStripButton.Text = "C&ut"
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.CopyToolStripButton.Text = "&Copy"
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.PasteToolStripButton.Text = "&Paste"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(6, 22)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'UndoToolStripButton
        '
        Me.UndoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UndoToolStripButton.Image = CType(resources.GetObject("UndoToolStripButton.Image"), System.Drawing.Image)
        Me.UndoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoToolStripButton.Name = "UndoToolStripButton"
        Me.UndoToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.UndoToolStripButton.Text = "ToolStripButton1"
        '
        'frmPlayByPlay
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1199, 677)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmPlayByPlay"
        Me.ShowInTaskbar = False
        Me.Text = "Northwind Labs Play by Play Editor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.grpXML.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
