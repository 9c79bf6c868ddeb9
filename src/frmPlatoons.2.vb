#Region " Imports "
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
#End Region

Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlatoons))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuTextPlatoonsNumbers = New System.Windows.Forms.MenuItem
        Me.mnuTextPlatoonsPositions = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuTextRosterTeam = New System.Windows.Forms.MenuItem
        Me.mnuTextRosterAll = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.mnuImportPlatoons = New System.Windows.Forms.MenuItem
        Me.mnuImportTeam = New System.Windows.Forms.MenuItem
        Me.mnuImportAll = New System.Windows.Forms.MenuItem
        Me.mnuExportPlatoons = New System.Windows.Forms.MenuItem
        Me.mnuExportTeam = New System.Windows.Forms.MenuItem
        Me.mnuExportAll = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuImportWeb = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuImportStartersCSV = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuExportXMLPlatoons = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuEmptyThisPlatoon = New System.Windows.Forms.MenuItem
        Me.mnuEmptyAllPlatoons = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.lblCurrentTeam = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.lblPlatoon0 = New System.Windows.Forms.Label
        Me.lblPlatoon1 = New System.Windows.Forms.Label
        Me.lblPlatoon2 = New System.Windows.Forms.Label
        Me.lblPlatoon3 = New System.Windows.Forms.Label
        Me.lblPlatoon4 = New System.Windows.Forms.Label
        Me.lblPlatoon5 = New System.Windows.Forms.Label
        Me.lblPlatoon6 = New System.Windows.Forms.Label
        Me.lblPlatoon7 = New System.Windows.Forms.Label
        Me.lblPlatoon8 = New System.Windows.Forms.Label
        Me.lblPlatoon9 = New System.Windows.Forms.Label
        Me.lblPlatoon10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.lblPlatoon = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboOffense = New System.Windows.Forms.ComboBox
        Me.cboDefense = New System.Windows.Forms.ComboBox
        Me.lblCoach = New System.Windows.Forms.Label
        Me.btnFireCoach = New System.Windows.Forms.Button
        Me.btnOffProSet = New System.Windows.Forms.Button
        Me.btnOffShort = New System.Windows.Forms.Button
        Me.btnOffLong = New System.Windows.Forms.Button
        Me.btnPro4WR = New System.Windows.Forms.Button
        Me.btnOffAce = New System.Windows.Forms.Button
        Me.btnDef416 = New System.Windows.Forms.Button
        Me.btnDef425 = New System.Windows.Forms.Button
        Me.btnDef524 = New System.Windows.Forms.Button
        Me.btnDef434 = New System.Windows.Forms.Button
        Me.btnDef344 = New System.Windows.Forms.Button
        Me.btnFG = New System.Windows.Forms.Button
        Me.btnPTCov = New System.Windows.Forms.Button
        Me.btnKOCov = New System.Windows.Forms.Button
        Me.btnDefPTRet = New System.Windows.Forms.Button
        Me.btnKORet = New System.Windows.Forms.Button
        Me.btnAutoFill = New System.Windows.Forms.Button
        Me.btnCheck = New System.Windows.Forms.Button
        Me.btnSpecSubs = New System.Windows.Forms.Button
        Me.btnDefSubs = New System.Windows.Forms.Button
        Me.btnOffSubs = New System.Windows.Forms.Button
        Me.lblTotals = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnOL = New System.Windows.Forms.Button
        Me.btnQB = New System.Windows.Forms.Button
        Me.btnRB = New System.Windows.Forms.Button
        Me.btnWR = New System.Windows.Forms.Button
        Me.btnTE = New System.Windows.Forms.Button
        Me.btnK = New System.Windows.Forms.Button
        Me.btnP = New System.Windows.Forms.Button
        Me.btnDB = New System.Windows.Forms.Button
        Me.btnLB = New System.Windows.Forms.Button
        Me.btnDL = New System.Windows.Forms.Button
        Me.btnForward = New System.Windows.Forms.Button
        Me.btnForward1 = New System.Windows.Forms.Button
        Me.btnForward2 = New System.Windows.Forms.Button
        Me.btnForward3 = New System.Windows.Forms.Button
        Me.btnForward4 = New System.Windows.Forms.Button
        Me.btnForward5 = New System.Windows.Forms.Button
        Me.btnForward6 = New System.Windows.Forms.Button
        Me.btnForward7 = New System.Windows.Forms.Button
        Me.btnForward8 = New System.Windows.Forms.Button
        Me.btnForward9 = New System.Windows.Forms.Button
        Me.btnForward10 = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblCurrentTeamNumber = New System.Windows.Forms.Label
        Me.txtKORetTotal = New System.Windows.Forms.TextBox
        Me.txtPTRetTotal = New System.Windows.Forms.TextBox
        Me.txtKOCovTotal = New System.Windows.Forms.TextBox
        Me.txtPTCovTotal = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnEnter10 = New System.Windows.Forms.Button
        Me.btnEnter9 = New System.Windows.Forms.Button
        Me.btnEnter8 = New System.Windows.Forms.Button
        Me.btnEnter7 = New System.Windows.Forms.Button
        Me.btnEnter6 = New System.Windows.Forms.Button
        Me.btnEnter5 = New System.Windows.Forms.Button
        Me.btnEnter4 = New System.Windows.Forms.Button
        Me.btnEnter3 = New System.Windows.Forms.Button
        Me.btnEnter2 = New System.Windows.Forms.Button
        Me.btnEnter1 = New System.Windows.Forms.Button
        Me.btnEnter0 = New System.Windows.Forms.Button
        Me.btnForwardAll = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbBtnExit = New System.Windows.Forms.ToolStripButton
        Me.cboSwitch = New System.Windows.Forms.ToolStripComboBox
        Me.txtTeamInitials = New System.Windows.Forms.ToolStripTextBox
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.tbTxt = New System.Windows.Forms.ToolStripTextBox
        Me.btnSpecialTmsTklFill = New System.Windows.Forms.Button
        Me.btnAutoFillSubs = New System.Windows.Forms.Button
        Me.List2 = New System.Windows.Forms.ListBox
        Me.btnCheckAll = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.MenuItem2, Me.MenuItem24, Me.MenuItem1, Me.MenuItem5, Me.MenuItem27})
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem6})
        Me.MenuItem2.Text = "&Text"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTextPlatoonsNumbers, Me.mnuTextPlatoonsPositions})
        Me.MenuItem3.Text = "&Platoons"
        '
        'mnuTextPlatoonsNumbers
        '
        Me.mnuTextPlatoonsNumbers.Index = 0
        Me.mnuTextPlatoonsNumbers.Text = "With &Numbers"
        '
        'mnuTextPlatoonsPositions
        '
        Me.mnuTextPlatoonsPositions.Index = 1
        Me.mnuTextPlatoonsPositions.Text = "With &Positions"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTextRosterTeam, Me.mnuTextRosterAll})
        Me.MenuItem6.Text = "&Roster"
        '
        'mnuTextRosterTeam
        '
        Me.mnuTextRosterTeam.Index = 0
        Me.mnuTextRosterTeam.Text = "Roster for this &Team Only"
        '
        'mnuTextRosterAll
        '
        Me.mnuTextRosterAll.Index = 1
        Me.mnuTextRosterAll.Text = "Roster for &All Teams in League"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 2
        Me.MenuItem24.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImportPlatoons, Me.mnuExportPlatoons, Me.MenuItem4, Me.mnuImportWeb, Me.MenuItem7, Me.mnuImportStartersCSV})
        Me.MenuItem24.Text = "&Import/Export"
        '
        'mnuImportPlatoons
        '
        Me.mnuImportPlatoons.Index = 0
        Me.mnuImportPlatoons.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImportTeam, Me.mnuImportAll})
        Me.mnuImportPlatoons.Text = "&Import Platoons and Roster from File"
        '
        'mnuImportTeam
        '
        Me.mnuImportTeam.Index = 0
        Me.mnuImportTeam.Text = "&Just This Team"
        '
        'mnuImportAll
        '
        Me.mnuImportAll.Index = 1
        Me.mnuImportAll.Text = "&All Teams in League"
        '
        'mnuExportPlatoons
        '
        Me.mnuExportPlatoons.Index = 1
        Me.mnuExportPlatoons.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExportTeam, Me.mnuExportAll})
        Me.mnuExportPlatoons.Text = "&Export Platoons and Roster"
        '
        'mnuExportTeam
        '
        Me.mnuExportTeam.Index = 0
        Me.mnuExportTeam.Text = "&Just This Team"
        '
        'mnuExportAll
        '
        Me.mnuExportAll.Index = 1
        Me.mnuExportAll.Text = "&All Teams in League"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        Me.MenuItem4.Visible = False
        '
        'mnuImportWeb
        '
        Me.mnuImportWeb.Index = 3
        Me.mnuImportWeb.Text = "Import Platoons and Rosters from &Web"
        Me.mnuImportWeb.Visible = False
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "-"
        '
        'mnuImportStartersCSV
        '
        Me.mnuImportStartersCSV.Index = 5
        Me.mnuImportStartersCSV.Text = "Import Starters from CSV"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExportXMLPlatoons})
        Me.MenuItem1.Text = "&Commissioner"
        Me.MenuItem1.Visible = False
        '
        'mnuExportXMLPlatoons
        '
        Me.mnuExportXMLPlatoons.Index = 0
        Me.mnuExportXMLPlatoons.Text = "&Export Platoons and Rosters to XML for Web"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmptyThisPlatoon, Me.mnuEmptyAllPlatoons})
        Me.MenuItem5.Text = "Empty"
        '
        'mnuEmptyThisPlatoon
        '
        Me.mnuEmptyThisPlatoon.Index = 0
        Me.mnuEmptyThisPlatoon.Text = "Just this Platoon"
        '
        'mnuEmptyAllPlatoons
        '
        Me.mnuEmptyAllPlatoons.Index = 1
        Me.mnuEmptyAllPlatoons.Text = "All Platoons"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 5
        Me.MenuItem27.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp})
        Me.MenuItem27.Text = "He&lp"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp.Text = "&Help"
        '
        'lblCurrentTeam
        '
        Me.lblCurrentTeam.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTeam.ForeColor = System.Drawing.Color.Firebrick
        Me.lblCurrentTeam.Location = New System.Drawing.Point(50, 0)
        Me.lblCurrentTeam.Name = "lblCurrentTeam"
        Me.lblCurrentTeam.Size = New System.Drawing.Size(421, 46)
        Me.lblCurrentTeam.TabIndex = 0
        Me.lblCurrentTeam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(776, 51)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(8, 20)
        Me.Text1.TabIndex = 2
        Me.Text1.Visible = False
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(928, 51)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(8, 20)
        Me.Text2.TabIndex = 3
        Me.Text2.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(468, 25)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Name                            Pos      x A B C D E Inj"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'List1
        '
        Me.List1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List1.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(3, 28)
        Me.List1.Name = "List1"
        Me.TableLayoutPanel4.SetRowSpan(Me.List1, 2)
        Me.List1.Size = New System.Drawing.Size(468, 212)
        Me.List1.TabIndex = 6
        '
        'lblPlatoon0
        '
        Me.lblPlatoon0.AllowDrop = True
        Me.lblPlatoon0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon0.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon0.Location = New System.Drawing.Point(50, 42)
        Me.lblPlatoon0.Name = "lblPlatoon0"
        Me.lblPlatoon0.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon0.TabIndex = 7
        '
        'lblPlatoon1
        '
        Me.lblPlatoon1.AllowDrop = True
        Me.lblPlatoon1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon1.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon1.Location = New System.Drawing.Point(50, 63)
        Me.lblPlatoon1.Name = "lblPlatoon1"
        Me.lblPlatoon1.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon1.TabIndex = 8
        '
        'lblPlatoon2
        '
        Me.lblPlatoon2.AllowDrop = True
        Me.lblPlatoon2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon2.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon2.Location = New System.Drawing.Point(50, 84)
        Me.lblPlatoon2.Name = "lblPlatoon2"
        Me.lblPlatoon2.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon2.TabIndex = 9
        '
        'lblPlatoon3
        '
        Me.lblPlatoon3.AllowDrop = True
        Me.lblPlatoon3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon3.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon3.Location = New System.Drawing.Point(50, 105)
        Me.lblPlatoon3.Name = "lblPlatoon3"
        Me.lblPlatoon3.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon3.TabIndex = 10
        '
        'lblPlatoon4
        '
        Me.lblPlatoon4.AllowDrop = True
        Me.lblPlatoon4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon4.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon4.Location = New System.Drawing.Point(50, 126)
        Me.lblPlatoon4.Name = "lblPlatoon4"
        Me.lblPlatoon4.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon4.TabIndex = 11
        '
        'lblPlatoon5
        '
        Me.lblPlatoon5.AllowDrop = True
        Me.lblPlatoon5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon5.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon5.Location = New System.Drawing.Point(50, 147)
        Me.lblPlatoon5.Name = "lblPlatoon5"
        Me.lblPlatoon5.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon5.TabIndex = 12
        '
        'lblPlatoon6
        '
        Me.lblPlatoon6.AllowDrop = True
        Me.lblPlatoon6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon6.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon6.Location = New System.Drawing.Point(50, 168)
        Me.lblPlatoon6.Name = "lblPlatoon6"
        Me.lblPlatoon6.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon6.TabIndex = 13
        '
        'lblPlatoon7
        '
        Me.lblPlatoon7.AllowDrop = True
        Me.lblPlatoon7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon7.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon7.Location = New System.Drawing.Point(50, 189)
        Me.lblPlatoon7.Name = "lblPlatoon7"
        Me.lblPlatoon7.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon7.TabIndex = 14
        '
        'lblPlatoon8
        '
        Me.lblPlatoon8.AllowDrop = True
        Me.lblPlatoon8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon8.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon8.Location = New System.Drawing.Point(50, 210)
        Me.lblPlatoon8.Name = "lblPlatoon8"
        Me.lblPlatoon8.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon8.TabIndex = 15
        '
        'lblPlatoon9
        '
        Me.lblPlatoon9.AllowDrop = True
        Me.lblPlatoon9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon9.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon9.Location = New System.Drawing.Point(50, 231)
        Me.lblPlatoon9.Name = "lblPlatoon9"
        Me.lblPlatoon9.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon9.TabIndex = 16
        '
        'lblPlatoon10
        '
        Me.lblPlatoon10.AllowDrop = True
        Me.lblPlatoon10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon10.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon10.Location = New System.Drawing.Point(50, 252)
        Me.lblPlatoon10.Name = "lblPlatoon10"
        Me.lblPlatoon10.Size = New System.Drawing.Size(373, 21)
        Me.lblPlatoon10.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(50, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(373, 21)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Name                            Pos      x A B C D E  Inj"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(3, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(116, 34)
        Me.btnAdd.TabIndex = 19
        Me.btnAdd.Text = "&Add"
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Location = New System.Drawing.Point(3, 43)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(116, 34)
        Me.btnRemove.TabIndex = 20
        Me.btnRemove.Text = "&Remove"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(3, 83)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(116, 34)
        Me.btnEdit.TabIndex = 21
        Me.btnEdit.Text = "&Edit"
        '
        'btnDisplay
        '
        Me.btnDisplay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDisplay.Location = New System.Drawing.Point(3, 123)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(116, 34)
        Me.btnDisplay.TabIndex = 22
        Me.btnDisplay.Text = "&Display"
        '
        'lblPlatoon
        '
        Me.lblPlatoon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblPlatoon, 3)
        Me.lblPlatoon.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon.ForeColor = System.Drawing.Color.White
        Me.lblPlatoon.Location = New System.Drawing.Point(3, 0)
        Me.lblPlatoon.Name = "lblPlatoon"
        Me.lblPlatoon.Size = New System.Drawing.Size(468, 21)
        Me.lblPlatoon.TabIndex = 23
        Me.lblPlatoon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(Me.Label4, 2)
        Me.Label4.ForeColor = System.Drawing.Color.Firebrick
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Primary Offensive Package"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(Me.Label3, 2)
        Me.Label3.ForeColor = System.Drawing.Color.Firebrick
        Me.Label3.Location = New System.Drawing.Point(159, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Primary Defensive Package"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboOffense
        '
        Me.cboOffense.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(Me.cboOffense, 2)
        Me.cboOffense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOffense.Items.AddRange(New Object() {"Two Back", "One Back", "2-TE", "3-WR", "4-WR"})
        Me.cboOffense.Location = New System.Drawing.Point(3, 23)
        Me.cboOffense.Name = "cboOffense"
        Me.cboOffense.Size = New System.Drawing.Size(150, 21)
        Me.cboOffense.TabIndex = 26
        '
        'cboDefense
        '
        Me.cboDefense.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.SetColumnSpan(Me.cboDefense, 2)
        Me.cboDefense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefense.Items.AddRange(New Object() {"3-4-4", "4-3-4", "5-2-4", "Nickel", "Dime"})
        Me.cboDefense.Location = New System.Drawing.Point(159, 23)
        Me.cboDefense.Name = "cboDefense"
        Me.cboDefense.Size = New System.Drawing.Size(150, 21)
        Me.cboDefense.TabIndex = 27
        '
        'lblCoach
        '
        Me.lblCoach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoach.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCoach.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel5.SetColumnSpan(Me.lblCoach, 5)
        Me.lblCoach.Location = New System.Drawing.Point(125, 120)
        Me.lblCoach.Name = "lblCoach"
        Me.lblCoach.Size = New System.Drawing.Size(284, 40)
        Me.lblCoach.TabIndex = 28
        '
        'btnFireCoach
        '
        Me.btnFireCoach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFireCoach.Location = New System.Drawing.Point(415, 123)
        Me.btnFireCoach.Name = "btnFireCoach"
        Me.btnFireCoach.Size = New System.Drawing.Size(56, 34)
        Me.btnFireCoach.TabIndex = 29
        Me.btnFireCoach.Text = "Edit Coach"
        '
        'btnOffProSet
        '
        Me.btnOffProSet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOffProSet.Location = New System.Drawing.Point(3, 53)
        Me.btnOffProSet.Name = "btnOffProSet"
        Me.btnOffProSet.Size = New System.Drawing.Size(72, 24)
        Me.btnOffProSet.TabIndex = 30
        Me.btnOffProSet.Text = "Two Back"
        '
        'btnOffShort
        '
        Me.btnOffShort.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOffShort.Location = New System.Drawing.Point(3, 83)
        Me.btnOffShort.Name = "btnOffShort"
        Me.btnOffShort.Size = New System.Drawing.Size(72, 24)
        Me.btnOffShort.TabIndex = 31
        Me.btnOffShort.Text = "Short"
        '
        'btnOffLong
        '
        Me.btnOffLong.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOffLong.Location = New System.Drawing.Point(3, 113)
        Me.btnOffLong.Name = "btnOffLong"
        Me.btnOffLong.Size = New System.Drawing.Size(72, 24)
        Me.btnOffLong.TabIndex = 32
        Me.btnOffLong.Text = "Long"
        '
        'btnPro4WR
        '
        Me.btnPro4WR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPro4WR.Location = New System.Drawing.Point(3, 143)
        Me.btnPro4WR.Name = "btnPro4WR"
        Me.btnPro4WR.Size = New System.Drawing.Size(72, 24)
        Me.btnPro4WR.TabIndex = 33
        Me.btnPro4WR.Text = "4 Rec"
        '
        'btnOffAce
        '
        Me.btnOffAce.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOffAce.Location = New System.Drawing.Point(3, 173)
        Me.btnOffAce.Name = "btnOffAce"
        Me.btnOffAce.Size = New System.Drawing.Size(72, 28)
        Me.btnOffAce.TabIndex = 34
        Me.btnOffAce.Text = "One Back"
        '
        'btnDef416
        '
        Me.btnDef416.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDef416.Location = New System.Drawing.Point(81, 173)
        Me.btnDef416.Name = "btnDef416"
        Me.btnDef416.Size = New System.Drawing.Size(72, 28)
        Me.btnDef416.TabIndex = 39
        Me.btnDef416.Text = "4-1-6"
        '
        'btnDef425
        '
        Me.btnDef425.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDef425.Location = New System.Drawing.Point(81, 143)
        Me.btnDef425.Name = "btnDef425"
        Me.btnDef425.Size = New System.Drawing.Size(72, 24)
        Me.btnDef425.TabIndex = 38
        Me.btnDef425.Text = "4-2-5"
        '
        'btnDef524
        '
        Me.btnDef524.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDef524.Location = New System.Drawing.Point(81, 113)
        Me.btnDef524.Name = "btnDef524"
        Me.btnDef524.Size = New System.Drawing.Size(72, 24)
        Me.btnDef524.TabIndex = 37
        Me.btnDef524.Text = "5-2-4"
        '
        'btnDef434
        '
        Me.btnDef434.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDef434.Location = New System.Drawing.Point(81, 83)
        Me.btnDef434.Name = "btnDef434"
        Me.btnDef434.Size = New System.Drawing.Size(72, 24)
        Me.btnDef434.TabIndex = 36
        Me.btnDef434.Text = "4-3-4"
        '
        'btnDef344
        '
        Me.btnDef344.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDef344.Location = New System.Drawing.Point(81, 53)
        Me.btnDef344.Name = "btnDef344"
        Me.btnDef344.Size = New System.Drawing.Size(72, 24)
        Me.btnDef344.TabIndex = 35
        Me.btnDef344.Text = "3-4-4"
        '
        'btnFG
        '
        Me.btnFG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFG.Location = New System.Drawing.Point(159, 173)
        Me.btnFG.Name = "btnFG"
        Me.btnFG.Size = New System.Drawing.Size(72, 28)
        Me.btnFG.TabIndex = 44
        Me.btnFG.Text = "FG"
        '
        'btnPTCov
        '
        Me.btnPTCov.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPTCov.Location = New System.Drawing.Point(159, 143)
        Me.btnPTCov.Name = "btnPTCov"
        Me.btnPTCov.Size = New System.Drawing.Size(72, 24)
        Me.btnPTCov.TabIndex = 43
        Me.btnPTCov.Text = "PT Cov"
        '
        'btnKOCov
        '
        Me.btnKOCov.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKOCov.Location = New System.Drawing.Point(159, 113)
        Me.btnKOCov.Name = "btnKOCov"
        Me.btnKOCov.Size = New System.Drawing.Size(72, 24)
        Me.btnKOCov.TabIndex = 42
        Me.btnKOCov.Text = "KO Cov"
        '
        'btnDefPTRet
        '
        Me.btnDefPTRet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDefPTRet.Location = New System.Drawing.Point(159, 83)
        Me.btnDefPTRet.Name = "btnDefPTRet"
        Me.btnDefPTRet.Size = New System.Drawing.Size(72, 24)
        Me.btnDefPTRet.TabIndex = 41
        Me.btnDefPTRet.Text = "PT Ret"
        '
        'btnKORet
        '
        Me.btnKORet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKORet.Location = New System.Drawing.Point(159, 53)
        Me.btnKORet.Name = "btnKORet"
        Me.btnKORet.Size = New System.Drawing.Size(72, 24)
        Me.btnKORet.TabIndex = 40
        Me.btnKORet.Text = "KO Ret"
        '
        'btnAutoFill
        '
        Me.btnAutoFill.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoFill.Location = New System.Drawing.Point(393, 23)
        Me.btnAutoFill.Name = "btnAutoFill"
        Me.btnAutoFill.Size = New System.Drawing.Size(78, 24)
        Me.btnAutoFill.TabIndex = 49
        Me.btnAutoFill.Text = "AutoFill"
        '
        'btnCheck
        '
        Me.btnCheck.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheck.Location = New System.Drawing.Point(315, 143)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(72, 24)
        Me.btnCheck.TabIndex = 48
        Me.btnCheck.Text = "Check"
        '
        'btnSpecSubs
        '
        Me.btnSpecSubs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpecSubs.Location = New System.Drawing.Point(315, 113)
        Me.btnSpecSubs.Name = "btnSpecSubs"
        Me.btnSpecSubs.Size = New System.Drawing.Size(72, 24)
        Me.btnSpecSubs.TabIndex = 47
        Me.btnSpecSubs.Text = "S Subs"
        '
        'btnDefSubs
        '
        Me.btnDefSubs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDefSubs.Location = New System.Drawing.Point(315, 83)
        Me.btnDefSubs.Name = "btnDefSubs"
        Me.btnDefSubs.Size = New System.Drawing.Size(72, 24)
        Me.btnDefSubs.TabIndex = 46
        Me.btnDefSubs.Text = "D Subs"
        '
        'btnOffSubs
        '
        Me.btnOffSubs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOffSubs.Location = New System.Drawing.Point(315, 53)
        Me.btnOffSubs.Name = "btnOffSubs"
        Me.btnOffSubs.Size = New System.Drawing.Size(72, 24)
        Me.btnOffSubs.TabIndex = 45
        Me.btnOffSubs.Text = "O Subs"
        '
        'lblTotals
        '
        Me.lblTotals.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotals.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotals.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotals.Location = New System.Drawing.Point(50, 273)
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Size = New System.Drawing.Size(373, 35)
        Me.lblTotals.TabIndex = 50
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "help_org.chm"
        '
        'btnOL
        '
        Me.btnOL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOL.Location = New System.Drawing.Point(125, 3)
        Me.btnOL.Name = "btnOL"
        Me.btnOL.Size = New System.Drawing.Size(52, 34)
        Me.btnOL.TabIndex = 51
        Me.btnOL.Text = "OL"
        '
        'btnQB
        '
        Me.btnQB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQB.Location = New System.Drawing.Point(183, 3)
        Me.btnQB.Name = "btnQB"
        Me.btnQB.Size = New System.Drawing.Size(52, 34)
        Me.btnQB.TabIndex = 52
        Me.btnQB.Text = "QB"
        '
        'btnRB
        '
        Me.btnRB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRB.Location = New System.Drawing.Point(241, 3)
        Me.btnRB.Name = "btnRB"
        Me.btnRB.Size = New System.Drawing.Size(52, 34)
        Me.btnRB.TabIndex = 53
        Me.btnRB.Text = "RB"
        '
        'btnWR
        '
        Me.btnWR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWR.Location = New System.Drawing.Point(299, 3)
        Me.btnWR.Name = "btnWR"
        Me.btnWR.Size = New System.Drawing.Size(52, 34)
        Me.btnWR.TabIndex = 54
        Me.btnWR.Text = "WR"
        '
        'btnTE
        '
        Me.btnTE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTE.Location = New System.Drawing.Point(357, 3)
        Me.btnTE.Name = "btnTE"
        Me.btnTE.Size = New System.Drawing.Size(52, 34)
        Me.btnTE.TabIndex = 55
        Me.btnTE.Text = "TE"
        '
        'btnK
        '
        Me.btnK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnK.Location = New System.Drawing.Point(357, 43)
        Me.btnK.Name = "btnK"
        Me.btnK.Size = New System.Drawing.Size(52, 34)
        Me.btnK.TabIndex = 60
        Me.btnK.Text = "K"
        '
        'btnP
        '
        Me.btnP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnP.Location = New System.Drawing.Point(299, 43)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(52, 34)
        Me.btnP.TabIndex = 59
        Me.btnP.Text = "P"
        '
        'btnDB
        '
        Me.btnDB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDB.Location = New System.Drawing.Point(241, 43)
        Me.btnDB.Name = "btnDB"
        Me.btnDB.Size = New System.Drawing.Size(52, 34)
        Me.btnDB.TabIndex = 58
        Me.btnDB.Text = "DB"
        '
        'btnLB
        '
        Me.btnLB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLB.Location = New System.Drawing.Point(183, 43)
        Me.btnLB.Name = "btnLB"
        Me.btnLB.Size = New System.Drawing.Size(52, 34)
        Me.btnLB.TabIndex = 57
        Me.btnLB.Text = "LB"
        '
        'btnDL
        '
        Me.btnDL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDL.Location = New System.Drawing.Point(125, 43)
        Me.btnDL.Name = "btnDL"
        Me.btnDL.Size = New System.Drawing.Size(52, 34)
        Me.btnDL.TabIndex = 56
        Me.btnDL.Text = "DL"
        '
        'btnForward
        '
        Me.btnForward.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward.Image = CType(resources.GetObject("btnForward.Image"), System.Drawing.Image)
        Me.btnForward.Location = New System.Drawing.Point(429, 45)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(42, 15)
        Me.btnForward.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.btnForward, "Forward")
        '
        'btnForward1
        '
        Me.btnForward1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward1.Image = CType(resources.GetObject("btnForward1.Image"), System.Drawing.Image)
        Me.btnForward1.Location = New System.Drawing.Point(429, 66)
        Me.btnForward1.Name = "btnForward1"
        Me.btnForward1.Size = New System.Drawing.Size(42, 15)
        Me.btnForward1.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.btnForward1, "Forward")
        '
        'btnForward2
        '
        Me.btnForward2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward2.Image = CType(resources.GetObject("btnForward2.Image"), System.Drawing.Image)
        Me.btnForward2.Location = New System.Drawing.Point(429, 87)
        Me.btnForward2.Name = "btnForward2"
        Me.btnForward2.Size = New System.Drawing.Size(42, 15)
        Me.btnForward2.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.btnForward2, "Forward")
        '
        'btnForward3
        '
        Me.btnForward3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward3.Image = CType(resources.GetObject("btnForward3.Image"), System.Drawing.Image)
        Me.btnForward3.Location = New System.Drawing.Point(429, 108)
        Me.btnForward3.Name = "btnForward3"
        Me.btnForward3.Size = New System.Drawing.Size(42, 15)
        Me.btnForward3.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.btnForward3, "Forward")
        '
        'btnForward4
        '
        Me.btnForward4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward4.Image = CType(resources.GetObject("btnForward4.Image"), System.Drawing.Image)
        Me.btnForward4.Location = New System.Drawing.Point(429, 129)
        Me.btnForward4.Name = "btnForward4"
        Me.btnForward4.Size = New System.Drawing.Size(42, 15)
        Me.btnForward4.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.btnForward4, "Forward")
        '
        'btnForward5
        '
        Me.btnForward5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward5.Image = CType(resources.GetObject("btnForward5.Image"), System.Drawing.Image)
        Me.btnForward5.Location = New System.Drawing.Point(429, 150)
        Me.btnForward5.Name = "btnForward5"
        Me.btnForward5.Size = New System.Drawing.Size(42, 15)
        Me.btnForward5.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.btnForward5, "Forward")
        '
        'btnForward6
        '
        Me.btnForward6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward6.Image = CType(resources.GetObject("btnForward6.Image"), System.Drawing.Image)
        Me.btnForward6.Location = New System.Drawing.Point(429, 171)
        Me.btnForward6.Name = "btnForward6"
        Me.btnForward6.Size = New System.Drawing.Size(42, 15)
        Me.btnForward6.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.btnForward6, "Forward")
        '
        'btnForward7
        '
        Me.btnForward7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward7.Image = CType(resources.GetObject("btnForward7.Image"), System.Drawing.Image)
        Me.btnForward7.Location = New System.Drawing.Point(429, 192)
        Me.btnForward7.Name = "btnForward7"
        Me.btnForward7.Size = New System.Drawing.Size(42, 15)
        Me.btnForward7.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.btnForward7, "Forward")
        '
        'btnForward8
        '
        Me.btnForward8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward8.Image = CType(resources.GetObject("btnForward8.Image"), System.Drawing.Image)
        Me.btnForward8.Location = New System.Drawing.Point(429, 213)
        Me.btnForward8.Name = "btnForward8"
        Me.btnForward8.Size = New System.Drawing.Size(42, 15)
        Me.btnForward8.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.btnForward8, "Forward")
        '
        'btnForward9
        '
        Me.btnForward9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward9.Image = CType(resources.GetObject("btnForward9.Image"), System.Drawing.Image)
        Me.btnForward9.Location = New System.Drawing.Point(429, 234)
        Me.btnForward9.Name = "btnForward9"
        Me.btnForward9.Size = New System.Drawing.Size(42, 15)
        Me.btnForward9.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.btnForward9, "Forward")
        '
        'btnForward10
        '
        Me.btnForward10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForward10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForward10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward10.Image = CType(resources.GetObject("btnForward10.Image"), System.Drawing.Image)
        Me.btnForward10.Location = New System.Drawing.Point(429, 255)
        Me.btnForward10.Name = "btnForward10"
        Me.btnForward10.Size = New System.Drawing.Size(42, 15)
        Me.btnForward10.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.btnForward10, "Forward")
        '
        'btnAll
        '
        Me.btnAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAll.Location = New System.Drawing.Point(415, 3)
        Me.btnAll.Name = "btnAll"
        Me.TableLayoutPanel5.SetRowSpan(Me.btnAll, 2)
        Me.btnAll.Size = New System.Drawing.Size(56, 74)
        Me.btnAll.TabIndex = 72
        Me.btnAll.Text = "All"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 73
        Me.PictureBox1.TabStop = False
        '
        'lblCurrentTeamNumber
        '
        Me.lblCurrentTeamNumber.Location = New System.Drawing.Point(496, 51)
        Me.lblCurrentTeamNumber.Name = "lblCurrentTeamNumber"
        Me.lblCurrentTeamNumber.Size = New System.Drawing.Size(24, 24)
        Me.lblCurrentTeamNumber.TabIndex = 74
        Me.lblCurrentTeamNumber.Visible = False
        '
        'txtKORetTotal
        '
        Me.txtKORetTotal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKORetTotal.Location = New System.Drawing.Point(237, 53)
        Me.txtKORetTotal.Name = "txtKORetTotal"
        Me.txtKORetTotal.ReadOnly = True
        Me.txtKORetTotal.Size = New System.Drawing.Size(72, 20)
        Me.txtKORetTotal.TabIndex = 76
        Me.txtKORetTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPTRetTotal
        '
        Me.txtPTRetTotal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPTRetTotal.Location = New System.Drawing.Point(237, 83)
        Me.txtPTRetTotal.Name = "txtPTRetTotal"
        Me.txtPTRetTotal.ReadOnly = True
        Me.txtPTRetTotal.Size = New System.Drawing.Size(72, 20)
        Me.txtPTRetTotal.TabIndex = 77
        Me.txtPTRetTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKOCovTotal
        '
        Me.txtKOCovTotal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKOCovTotal.Location = New System.Drawing.Point(237, 113)
        Me.txtKOCovTotal.Name = "txtKOCovTotal"
        Me.txtKOCovTotal.ReadOnly = True
        Me.txtKOCovTotal.Size = New System.Drawing.Size(72, 20)
        Me.txtKOCovTotal.TabIndex = 78
        Me.txtKOCovTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPTCovTotal
        '
        Me.txtPTCovTotal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPTCovTotal.Location = New System.Drawing.Point(237, 143)
        Me.txtPTCovTotal.Name = "txtPTCovTotal"
        Me.txtPTCovTotal.ReadOnly = True
        Me.txtPTCovTotal.Size = New System.Drawing.Size(72, 20)
        Me.txtPTCovTotal.TabIndex = 79
        Me.txtPTCovTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnEnter10
        '
        Me.btnEnter10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter10.Image = CType(resources.GetObject("btnEnter10.Image"), System.Drawing.Image)
        Me.btnEnter10.Location = New System.Drawing.Point(3, 255)
        Me.btnEnter10.Name = "btnEnter10"
        Me.btnEnter10.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter10.TabIndex = 91
        Me.btnEnter10.Tag = "10"
        Me.ToolTip1.SetToolTip(Me.btnEnter10, "Place")
        '
        'btnEnter9
        '
        Me.btnEnter9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter9.Image = CType(resources.GetObject("btnEnter9.Image"), System.Drawing.Image)
        Me.btnEnter9.Location = New System.Drawing.Point(3, 234)
        Me.btnEnter9.Name = "btnEnter9"
        Me.btnEnter9.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter9.TabIndex = 90
        Me.btnEnter9.Tag = "9"
        Me.ToolTip1.SetToolTip(Me.btnEnter9, "Place")
        '
        'btnEnter8
        '
        Me.btnEnter8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter8.Image = CType(resources.GetObject("btnEnter8.Image"), System.Drawing.Image)
        Me.btnEnter8.Location = New System.Drawing.Point(3, 213)
        Me.btnEnter8.Name = "btnEnter8"
        Me.btnEnter8.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter8.TabIndex = 89
        Me.btnEnter8.Tag = "8"
        Me.ToolTip1.SetToolTip(Me.btnEnter8, "Place")
        '
        'btnEnter7
        '
        Me.btnEnter7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter7.Image = CType(resources.GetObject("btnEnter7.Image"), System.Drawing.Image)
        Me.btnEnter7.Location = New System.Drawing.Point(3, 192)
        Me.btnEnter7.Name = "btnEnter7"
        Me.btnEnter7.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter7.TabIndex = 88
        Me.btnEnter7.Tag = "7"
        Me.ToolTip1.SetToolTip(Me.btnEnter7, "Place")
        '
        'btnEnter6
        '
        Me.btnEnter6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter6.Image = CType(resources.GetObject("btnEnter6.Image"), System.Drawing.Image)
        Me.btnEnter6.Location = New System.Drawing.Point(3, 171)
        Me.btnEnter6.Name = "btnEnter6"
        Me.btnEnter6.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter6.TabIndex = 87
        Me.btnEnter6.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.btnEnter6, "Place")
        '
        'btnEnter5
        '
        Me.btnEnter5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter5.Image = CType(resources.GetObject("btnEnter5.Image"), System.Drawing.Image)
        Me.btnEnter5.Location = New System.Drawing.Point(3, 150)
        Me.btnEnter5.Name = "btnEnter5"
        Me.btnEnter5.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter5.TabIndex = 86
        Me.btnEnter5.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.btnEnter5, "Place")
        '
        'btnEnter4
        '
        Me.btnEnter4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter4.Image = CType(resources.GetObject("btnEnter4.Image"), System.Drawing.Image)
        Me.btnEnter4.Location = New System.Drawing.Point(3, 129)
        Me.btnEnter4.Name = "btnEnter4"
        Me.btnEnter4.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter4.TabIndex = 85
        Me.btnEnter4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.btnEnter4, "Place")
        '
        'btnEnter3
        '
        Me.btnEnter3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter3.Image = CType(resources.GetObject("btnEnter3.Image"), System.Drawing.Image)
        Me.btnEnter3.Location = New System.Drawing.Point(3, 108)
        Me.btnEnter3.Name = "btnEnter3"
        Me.btnEnter3.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter3.TabIndex = 84
        Me.btnEnter3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.btnEnter3, "Place")
        '
        'btnEnter2
        '
        Me.btnEnter2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter2.Image = CType(resources.GetObject("btnEnter2.Image"), System.Drawing.Image)
        Me.btnEnter2.Location = New System.Drawing.Point(3, 87)
        Me.btnEnter2.Name = "btnEnter2"
        Me.btnEnter2.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter2.TabIndex = 83
        Me.btnEnter2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.btnEnter2, "Place")
        '
        'btnEnter1
        '
        Me.btnEnter1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter1.Image = CType(resources.GetObject("btnEnter1.Image"), System.Drawing.Image)
        Me.btnEnter1.Location = New System.Drawing.Point(3, 66)
        Me.btnEnter1.Name = "btnEnter1"
        Me.btnEnter1.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter1.TabIndex = 82
        Me.btnEnter1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.btnEnter1, "Place")
        '
        'btnEnter0
        '
        Me.btnEnter0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnEnter0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter0.Image = CType(resources.GetObject("btnEnter0.Image"), System.Drawing.Image)
        Me.btnEnter0.Location = New System.Drawing.Point(3, 45)
        Me.btnEnter0.Name = "btnEnter0"
        Me.btnEnter0.Size = New System.Drawing.Size(41, 15)
        Me.btnEnter0.TabIndex = 81
        Me.btnEnter0.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.btnEnter0, "Place")
        '
        'btnForwardAll
        '
        Me.btnForwardAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnForwardAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Chartreuse
        Me.btnForwardAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForwardAll.Image = CType(resources.GetObject("btnForwardAll.Image"), System.Drawing.Image)
        Me.btnForwardAll.Location = New System.Drawing.Point(429, 24)
        Me.btnForwardAll.Name = "btnForwardAll"
        Me.btnForwardAll.Size = New System.Drawing.Size(42, 15)
        Me.btnForwardAll.TabIndex = 92
        Me.ToolTip1.SetToolTip(Me.btnForwardAll, "Forward All")
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(393, 173)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(64, 22)
        Me.ListView1.TabIndex = 80
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        Me.ListView1.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnExit, Me.cboSwitch, Me.txtTeamInitials, Me.ProgressBar1, Me.tbTxt})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(960, 33)
        Me.ToolStrip1.TabIndex = 92
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbBtnExit
        '
        Me.tbBtnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnExit.Image = CType(resources.GetObject("tbBtnExit.Image"), System.Drawing.Image)
        Me.tbBtnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnExit.Name = "tbBtnExit"
        Me.tbBtnExit.Size = New System.Drawing.Size(23, 30)
        Me.tbBtnExit.Text = "ToolStripButton1"
        Me.tbBtnExit.ToolTipText = "Close"
        '
        'cboSwitch
        '
        Me.cboSwitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSwitch.Name = "cboSwitch"
        Me.cboSwitch.Size = New System.Drawing.Size(120, 33)
        '
        'txtTeamInitials
        '
        Me.txtTeamInitials.BackColor = System.Drawing.Color.Black
        Me.txtTeamInitials.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtTeamInitials.ForeColor = System.Drawing.Color.White
        Me.txtTeamInitials.Name = "txtTeamInitials"
        Me.txtTeamInitials.Size = New System.Drawing.Size(35, 33)
        Me.txtTeamInitials.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.DarkGreen
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 30)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'tbTxt
        '
        Me.tbTxt.BackColor = System.Drawing.Color.White
        Me.tbTxt.ForeColor = System.Drawing.Color.Green
        Me.tbTxt.Name = "tbTxt"
        Me.tbTxt.ReadOnly = True
        Me.tbTxt.Size = New System.Drawing.Size(417, 33)
        '
        'btnSpecialTmsTklFill
        '
        Me.btnSpecialTmsTklFill.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpecialTmsTklFill.Location = New System.Drawing.Point(393, 53)
        Me.btnSpecialTmsTklFill.Name = "btnSpecialTmsTklFill"
        Me.TableLayoutPanel6.SetRowSpan(Me.btnSpecialTmsTklFill, 2)
        Me.btnSpecialTmsTklFill.Size = New System.Drawing.Size(78, 54)
        Me.btnSpecialTmsTklFill.TabIndex = 93
        Me.btnSpecialTmsTklFill.Text = "Old Special Tms Tkl Fill"
        Me.btnSpecialTmsTklFill.UseVisualStyleBackColor = True
        Me.btnSpecialTmsTklFill.Visible = False
        '
        'btnAutoFillSubs
        '
        Me.btnAutoFillSubs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoFillSubs.Location = New System.Drawing.Point(237, 173)
        Me.btnAutoFillSubs.Name = "btnAutoFillSubs"
        Me.btnAutoFillSubs.Size = New System.Drawing.Size(72, 28)
        Me.btnAutoFillSubs.TabIndex = 94
        Me.btnAutoFillSubs.Text = "Fill Subs"
        '
        'List2
        '
        Me.List2.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.ItemHeight = 16
        Me.List2.Location = New System.Drawing.Point(83, 119)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(44, 4)
        Me.List2.TabIndex = 95
        Me.List2.Visible = False
        '
        'btnCheckAll
        '
        Me.btnCheckAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckAll.Location = New System.Drawing.Point(315, 173)
        Me.btnCheckAll.Name = "btnCheckAll"
        Me.btnCheckAll.Size = New System.Drawing.Size(72, 28)
        Me.btnCheckAll.TabIndex = 96
        Me.btnCheckAll.Text = "Chk All"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(960, 524)
        Me.TableLayoutPanel1.TabIndex = 97
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 7
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.92593!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.34568!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.34568!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.34568!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.34568!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.34568!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.34568!))
        Me.TableLayoutPanel5.Controls.Add(Me.btnAdd, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnRemove, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnEdit, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.btnDisplay, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.btnOL, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnQB, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnRB, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnWR, 4, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnTE, 5, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnDL, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnLB, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnDB, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnP, 4, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnK, 5, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnAll, 6, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblCoach, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.btnFireCoach, 6, 3)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 317)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 5
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(474, 204)
        Me.TableLayoutPanel5.TabIndex = 99
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 6
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.cboOffense, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.btnCheckAll, 4, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.ListView1, 5, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.cboDefense, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.btnAutoFillSubs, 3, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.btnOffProSet, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.btnOffShort, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.btnOffLong, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.btnPro4WR, 0, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtPTCovTotal, 3, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.btnCheck, 4, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.btnOffAce, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.btnSpecSubs, 4, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.txtKOCovTotal, 3, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDefSubs, 4, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDef344, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.btnOffSubs, 4, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.txtPTRetTotal, 3, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDef434, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtKORetTotal, 3, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDef524, 1, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDef425, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDef416, 1, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.btnKORet, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDefPTRet, 2, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.btnKOCov, 2, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.btnPTCov, 2, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.btnFG, 2, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.btnSpecialTmsTklFill, 5, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.btnAutoFill, 5, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TextBox1, 5, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(483, 317)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 7
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(474, 204)
        Me.TableLayoutPanel6.TabIndex = 98
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(393, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(35, 12)
        Me.TextBox1.TabIndex = 97
        Me.TextBox1.Visible = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.List1, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 55)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(474, 256)
        Me.TableLayoutPanel4.TabIndex = 98
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblCurrentTeam, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(474, 46)
        Me.TableLayoutPanel3.TabIndex = 98
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter0, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter2, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter3, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTotals, 1, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter4, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter5, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter6, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter10, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter7, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter9, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnter8, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon0, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon1, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon2, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon3, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward10, 2, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon4, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward9, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon5, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward8, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon6, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward7, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon7, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward6, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon8, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward5, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon9, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward4, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon10, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward3, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward2, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward1, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForwardAll, 2, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(483, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 14
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(474, 308)
        Me.TableLayoutPanel2.TabIndex = 98
        '
        'frmPlatoons
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(960, 557)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblCurrentTeamNumber)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmPlatoons"
        Me.ShowInTaskbar = False
        Me.Text = "Platoons"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
