Partial Class frmDraft
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'DO NOT modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDraft))
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.VScroll1 = New System.Windows.Forms.VScrollBar
        Me.List2 = New System.Windows.Forms.ListBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.mnuPrintSetup = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.mnuPrintRoster = New System.Windows.Forms.MenuItem
        Me.mnuPrintRosterGo = New System.Windows.Forms.MenuItem
        Me.mnuPrintRosterPreview = New System.Windows.Forms.MenuItem
        Me.mnuPrintAllRosters = New System.Windows.Forms.MenuItem
        Me.mnuPrintRostersAllGo = New System.Windows.Forms.MenuItem
        Me.mnuPrintRostersAllPreview = New System.Windows.Forms.MenuItem
        Me.mnuPrintPlatoonsTeam = New System.Windows.Forms.MenuItem
        Me.mnuPrintDepthChart = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.mnuTextAllPlayers = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuTextRoster = New System.Windows.Forms.MenuItem
        Me.mnuTextRostersAll = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.mnuTextRookiesAlphabetical = New System.Windows.Forms.MenuItem
        Me.mnuTextRookiesPosition = New System.Windows.Forms.MenuItem
        Me.mnuTextRookiesDraft = New System.Windows.Forms.MenuItem
        Me.mnuTextRookiesDraftComma = New System.Windows.Forms.MenuItem
        Me.mnuTextFileRookiesWRankings = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuHTMLRosterTeam = New System.Windows.Forms.MenuItem
        Me.mnuHTMLRosterAll = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuDepthChartTeam = New System.Windows.Forms.MenuItem
        Me.mnuDepthChartAll = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.mnuHTMLAllPlayers = New System.Windows.Forms.MenuItem
        Me.mnuHTMLRookies = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuCSVRoster = New System.Windows.Forms.MenuItem
        Me.mnuCSVRosterAll = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuXMLRoster = New System.Windows.Forms.MenuItem
        Me.mnuXMLRosterAll = New System.Windows.Forms.MenuItem
        Me.mnuXMLPlayerFile = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuRandomDraft = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.mnuImportRoster = New System.Windows.Forms.MenuItem
        Me.mnuImportAll = New System.Windows.Forms.MenuItem
        Me.mnuImportAllFromPlatoon = New System.Windows.Forms.MenuItem
        Me.mnuImportAllFromXML = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.mnuExportRoster = New System.Windows.Forms.MenuItem
        Me.mnuExportAll = New System.Windows.Forms.MenuItem
        Me.mnuExportTeamsPLT = New System.Windows.Forms.MenuItem
        Me.mnuExportTeamsXML = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuReleaseAllPlayers = New System.Windows.Forms.MenuItem
        Me.mnuReleaseAllPlayersLeague = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.combo2 = New System.Windows.Forms.ComboBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.txtStadium = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdTrade = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.cmdDisplay = New System.Windows.Forms.Button
        Me.cmdAutoDraft = New System.Windows.Forms.Button
        Me.cboTrade = New System.Windows.Forms.ComboBox
        Me.cboCold = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnA = New System.Windows.Forms.Button
        Me.btnB = New System.Windows.Forms.Button
        Me.btnC = New System.Windows.Forms.Button
        Me.btnD = New System.Windows.Forms.Button
        Me.btnE = New System.Windows.Forms.Button
        Me.btnF = New System.Windows.Forms.Button
        Me.btnG = New System.Windows.Forms.Button
        Me.btnH = New System.Windows.Forms.Button
        Me.btnI = New System.Windows.Forms.Button
        Me.btnJ = New System.Windows.Forms.Button
        Me.btnKL = New System.Windows.Forms.Button
        Me.btnL = New System.Windows.Forms.Button
        Me.btnM = New System.Windows.Forms.Button
        Me.btnZ = New System.Windows.Forms.Button
        Me.btnY = New System.Windows.Forms.Button
        Me.btnX = New System.Windows.Forms.Button
        Me.btnW = New System.Windows.Forms.Button
        Me.btnV = New System.Windows.Forms.Button
        Me.btnU = New System.Windows.Forms.Button
        Me.btnT = New System.Windows.Forms.Button
        Me.btnS = New System.Windows.Forms.Button
        Me.btnR = New System.Windows.Forms.Button
        Me.btnQ = New System.Windows.Forms.Button
        Me.btnPL = New System.Windows.Forms.Button
        Me.btnO = New System.Windows.Forms.Button
        Me.btnN = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblFindPlayer = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.cmdForeground = New System.Windows.Forms.Button
        Me.cmdBackground = New System.Windows.Forms.Button
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblHelmet = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnK = New System.Windows.Forms.Button
        Me.btnP = New System.Windows.Forms.Button
        Me.btnDB = New System.Windows.Forms.Button
        Me.btnLB = New System.Windows.Forms.Button
        Me.btnDL = New System.Windows.Forms.Button
        Me.btnTE = New System.Windows.Forms.Button
        Me.btnWR = New System.Windows.Forms.Button
        Me.btnRB = New System.Windows.Forms.Button
        Me.btnQB = New System.Windows.Forms.Button
        Me.btnOL = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.cboPrecipitation = New System.Windows.Forms.ComboBox
        Me.cboWind = New System.Windows.Forms.ComboBox
        Me.cboHot = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.cboTurf = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnEdit = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbBtnExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.tbBtnPrintRoster = New System.Windows.Forms.ToolStripMenuItem
        Me.tbBtnPrintDepthChart = New System.Windows.Forms.ToolStripMenuItem
        Me.cboSwitch = New System.Windows.Forms.ToolStripComboBox
        Me.txtTeamInitials = New System.Windows.Forms.ToolStripTextBox
        Me.tbProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.tbTxt = New System.Windows.Forms.ToolStripTextBox
        Me.lblCurrentTeam = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label11 = New System.Windows.Forms.Label
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.chkInjury = New System.Windows.Forms.CheckBox
        Me.lstTop5 = New System.Windows.Forms.ListBox
        Me.chkAge = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'List1
        '
        Me.List1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ForeColor = System.Drawing.Color.Firebrick
        Me.List1.ItemHeight = 15
        Me.List1.Location = New System.Drawing.Point(3, 34)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(419, 274)
        Me.List1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel5.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(442, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name                pos x A B C D E inj"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'VScroll1
        '
        Me.VScroll1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VScroll1.LargeChange = 20
        Me.VScroll1.Location = New System.Drawing.Point(425, 31)
        Me.VScroll1.Minimum = 1
        Me.VScroll1.Name = "VScroll1"
        Me.VScroll1.Size = New System.Drawing.Size(23, 281)
        Me.VScroll1.TabIndex = 2
        Me.VScroll1.Value = 1
        '
        'List2
        '
        Me.List2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.ItemHeight = 15
        Me.List2.Location = New System.Drawing.Point(3, 34)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(444, 274)
        Me.List2.TabIndex = 3
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem18, Me.MenuItem10, Me.MenuItem6, Me.MenuItem7, Me.MenuItem4, Me.MenuItem8})
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 0
        Me.MenuItem18.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintSetup, Me.mnuPrint, Me.MenuItem2, Me.MenuItem19, Me.mnuExit})
        Me.MenuItem18.Text = "&File"
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Index = 0
        Me.mnuPrintSetup.Text = "Print &Setup"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 1
        Me.mnuPrint.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintRoster, Me.mnuPrintAllRosters, Me.mnuPrintPlatoonsTeam, Me.mnuPrintDepthChart})
        Me.mnuPrint.Text = "&Print"
        '
        'mnuPrintRoster
        '
        Me.mnuPrintRoster.Index = 0
        Me.mnuPrintRoster.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintRosterGo, Me.mnuPrintRosterPreview})
        Me.mnuPrintRoster.Text = "&Roster for This Team Only"
        '
        'mnuPrintRosterGo
        '
        Me.mnuPrintRosterGo.Index = 0
        Me.mnuPrintRosterGo.Text = "Print Roster"
        '
        'mnuPrintRosterPreview
        '
        Me.mnuPrintRosterPreview.Index = 1
        Me.mnuPrintRosterPreview.Text = "Print Preview"
        '
        'mnuPrintAllRosters
        '
        Me.mnuPrintAllRosters.Index = 1
        Me.mnuPrintAllRosters.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintRostersAllGo, Me.mnuPrintRostersAllPreview})
        Me.mnuPrintAllRosters.Text = "Roster for &All Teams in League"
        '
        'mnuPrintRostersAllGo
        '
        Me.mnuPrintRostersAllGo.Index = 0
        Me.mnuPrintRostersAllGo.Text = "Print Rosters"
        '
        'mnuPrintRostersAllPreview
        '
        Me.mnuPrintRostersAllPreview.Index = 1
        Me.mnuPrintRostersAllPreview.Text = "Print Preview"
        '
        'mnuPrintPlatoonsTeam
        '
        Me.mnuPrintPlatoonsTeam.Index = 2
        Me.mnuPrintPlatoonsTeam.Text = "&Platoons"
        '
        'mnuPrintDepthChart
        '
        Me.mnuPrintDepthChart.Index = 3
        Me.mnuPrintDepthChart.Text = "&Depth Chart"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem21, Me.MenuItem3})
        Me.MenuItem2.Text = "&Save"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 0
        Me.MenuItem20.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTextAllPlayers, Me.MenuItem1, Me.MenuItem17})
        Me.MenuItem20.Text = "as &Text File"
        '
        'mnuTextAllPlayers
        '
        Me.mnuTextAllPlayers.Index = 0
        Me.mnuTextAllPlayers.Text = "&All Players in League"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTextRoster, Me.mnuTextRostersAll})
        Me.MenuItem1.Text = "&Rosters"
        '
        'mnuTextRoster
        '
        Me.mnuTextRoster.Index = 0
        Me.mnuTextRoster.Text = "For &This Team"
        '
        'mnuTextRostersAll
        '
        Me.mnuTextRostersAll.Index = 1
        Me.mnuTextRostersAll.Text = "For &All Teams in League"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTextRookiesAlphabetical, Me.mnuTextRookiesPosition, Me.mnuTextRookiesDraft, Me.mnuTextRookiesDraftComma, Me.mnuTextFileRookiesWRankings})
        Me.MenuItem17.Text = "Roo&kies"
        '
        'mnuTextRookiesAlphabetical
        '
        Me.mnuTextRookiesAlphabetical.Index = 0
        Me.mnuTextRookiesAlphabetical.Text = "Alphabetical"
        '
        'mnuTextRookiesPosition
        '
        Me.mnuTextRookiesPosition.Index = 1
        Me.mnuTextRookiesPosition.Text = "By Position"
        '
        'mnuTextRookiesDraft
        '
        Me.mnuTextRookiesDraft.Index = 2
        Me.mnuTextRookiesDraft.Text = "By Draft Position"
        '
        'mnuTextRookiesDraftComma
        '
        Me.mnuTextRookiesDraftComma.Index = 3
        Me.mnuTextRookiesDraftComma.Text = "By Draft Position, Comma-Delimited"
        '
        'mnuTextFileRookiesWRankings
        '
        Me.mnuTextFileRookiesWRankings.Index = 4
        Me.mnuTextFileRookiesWRankings.Text = "With Rankings, Comma-Delimited"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 1
        Me.MenuItem21.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem11, Me.MenuItem23, Me.mnuHTMLAllPlayers, Me.mnuHTMLRookies})
        Me.MenuItem21.Text = "as &HTML File"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHTMLRosterTeam, Me.mnuHTMLRosterAll})
        Me.MenuItem9.Text = "&Roster"
        '
        'mnuHTMLRosterTeam
        '
        Me.mnuHTMLRosterTeam.Index = 0
        Me.mnuHTMLRosterTeam.Text = "For &This Team Only"
        '
        'mnuHTMLRosterAll
        '
        Me.mnuHTMLRosterAll.Index = 1
        Me.mnuHTMLRosterAll.Text = "For &All Teams in League"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDepthChartTeam, Me.mnuDepthChartAll})
        Me.MenuItem11.Text = "&Depth Chart"
        '
        'mnuDepthChartTeam
        '
        Me.mnuDepthChartTeam.Index = 0
        Me.mnuDepthChartTeam.Text = "For &This Team Only"
        '
        'mnuDepthChartAll
        '
        Me.mnuDepthChartAll.Index = 1
        Me.mnuDepthChartAll.Text = "For &All Teams in League"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 2
        Me.MenuItem23.Text = "-"
        '
        'mnuHTMLAllPlayers
        '
        Me.mnuHTMLAllPlayers.Index = 3
        Me.mnuHTMLAllPlayers.Text = "&All Players in League"
        '
        'mnuHTMLRookies
        '
        Me.mnuHTMLRookies.Index = 4
        Me.mnuHTMLRookies.Text = "&Rookies and Free Agents by Position"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCSVRoster, Me.mnuCSVRosterAll})
        Me.MenuItem3.Text = "as &CSV File"
        '
        'mnuCSVRoster
        '
        Me.mnuCSVRoster.Index = 0
        Me.mnuCSVRoster.Text = "CSV Roster for This Team &Only"
        '
        'mnuCSVRosterAll
        '
        Me.mnuCSVRosterAll.Index = 1
        Me.mnuCSVRosterAll.Text = "CSV Roster for &All Teams in League"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 3
        Me.MenuItem19.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem10
        '
        Me.MenuItem10.Enabled = False
        Me.MenuItem10.Index = 1
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuXMLRoster, Me.mnuXMLRosterAll, Me.mnuXMLPlayerFile})
        Me.MenuItem10.Text = "&XML Files"
        Me.MenuItem10.Visible = False
        '
        'mnuXMLRoster
        '
        Me.mnuXMLRoster.Index = 0
        Me.mnuXMLRoster.Text = "XML Roster for This Team &Only"
        '
        'mnuXMLRosterAll
        '
        Me.mnuXMLRosterAll.Index = 1
        Me.mnuXMLRosterAll.Text = "XML Roster for &All Teams in League"
        '
        'mnuXMLPlayerFile
        '
        Me.mnuXMLPlayerFile.Index = 2
        Me.mnuXMLPlayerFile.Text = "XML &Player File"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRandomDraft})
        Me.MenuItem6.Text = "&Random Draft"
        '
        'mnuRandomDraft
        '
        Me.mnuRandomDraft.Index = 0
        Me.mnuRandomDraft.Text = "&Random Draft"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16, Me.MenuItem15, Me.MenuItem12})
        Me.MenuItem7.Text = "&Import/Export"
        Me.MenuItem7.Visible = False
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 0
        Me.MenuItem16.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImportRoster, Me.mnuImportAll})
        Me.MenuItem16.Text = "&Import"
        Me.MenuItem16.Visible = False
        '
        'mnuImportRoster
        '
        Me.mnuImportRoster.Index = 0
        Me.mnuImportRoster.Text = "&Just this Team"
        Me.mnuImportRoster.Visible = False
        '
        'mnuImportAll
        '
        Me.mnuImportAll.Index = 1
        Me.mnuImportAll.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImportAllFromPlatoon, Me.mnuImportAllFromXML})
        Me.mnuImportAll.Text = "&All Teams in League"
        '
        'mnuImportAllFromPlatoon
        '
        Me.mnuImportAllFromPlatoon.Index = 0
        Me.mnuImportAllFromPlatoon.Text = "From &Platoon File"
        Me.mnuImportAllFromPlatoon.Visible = False
        '
        'mnuImportAllFromXML
        '
        Me.mnuImportAllFromXML.Index = 1
        Me.mnuImportAllFromXML.Text = "From &XML File"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 1
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExportRoster, Me.mnuExportAll})
        Me.MenuItem15.Text = "E&xport"
        Me.MenuItem15.Visible = False
        '
        'mnuExportRoster
        '
        Me.mnuExportRoster.Index = 0
        Me.mnuExportRoster.Text = "Just this &Team"
        Me.mnuExportRoster.Visible = False
        '
        'mnuExportAll
        '
        Me.mnuExportAll.Index = 1
        Me.mnuExportAll.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExportTeamsPLT, Me.mnuExportTeamsXML})
        Me.mnuExportAll.Text = "&All Teams in League"
        '
        'mnuExportTeamsPLT
        '
        Me.mnuExportTeamsPLT.Index = 0
        Me.mnuExportTeamsPLT.Text = "To &Platoon File"
        Me.mnuExportTeamsPLT.Visible = False
        '
        'mnuExportTeamsXML
        '
        Me.mnuExportTeamsXML.Index = 1
        Me.mnuExportTeamsXML.Text = "To &XML File"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 2
        Me.MenuItem12.Text = "-"
        Me.MenuItem12.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuReleaseAllPlayers, Me.mnuReleaseAllPlayersLeague})
        Me.MenuItem4.Text = "Release"
        '
        'mnuReleaseAllPlayers
        '
        Me.mnuReleaseAllPlayers.Index = 0
        Me.mnuReleaseAllPlayers.Text = "&Release All Players on This Team"
        '
        'mnuReleaseAllPlayersLeague
        '
        Me.mnuReleaseAllPlayersLeague.Index = 1
        Me.mnuReleaseAllPlayersLeague.Text = "Release All Players in League"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14})
        Me.MenuItem8.Text = "&Help"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 0
        Me.MenuItem14.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuItem14.Text = "&Help"
        '
        'combo2
        '
        Me.combo2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.Location = New System.Drawing.Point(373, 3)
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(72, 21)
        Me.combo2.TabIndex = 5
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(3, 26)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(68, 17)
        Me.cmdAdd.TabIndex = 7
        Me.cmdAdd.Text = "Add"
        '
        'txtStadium
        '
        Me.txtStadium.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.txtStadium, 3)
        Me.txtStadium.Location = New System.Drawing.Point(93, 25)
        Me.txtStadium.Name = "txtStadium"
        Me.txtStadium.Size = New System.Drawing.Size(264, 20)
        Me.txtStadium.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(444, 31)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Name                pos x A B C D E inj"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Location = New System.Drawing.Point(77, 26)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(68, 17)
        Me.cmdRemove.TabIndex = 10
        Me.cmdRemove.Text = "Remove"
        '
        'cmdTrade
        '
        Me.cmdTrade.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTrade.Location = New System.Drawing.Point(3, 49)
        Me.cmdTrade.Name = "cmdTrade"
        Me.cmdTrade.Size = New System.Drawing.Size(68, 19)
        Me.cmdTrade.TabIndex = 11
        Me.cmdTrade.Text = "Trade"
        '
        'cmdSearch
        '
        Me.cmdSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSearch.Location = New System.Drawing.Point(299, 3)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(68, 17)
        Me.cmdSearch.TabIndex = 22
        Me.cmdSearch.Text = "Search"
        '
        'cmdDisplay
        '
        Me.cmdDisplay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDisplay.Location = New System.Drawing.Point(151, 26)
        Me.cmdDisplay.Name = "cmdDisplay"
        Me.cmdDisplay.Size = New System.Drawing.Size(68, 17)
        Me.cmdDisplay.TabIndex = 13
        Me.cmdDisplay.Text = "Display"
        '
        'cmdAutoDraft
        '
        Me.cmdAutoDraft.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAutoDraft.Location = New System.Drawing.Point(373, 26)
        Me.cmdAutoDraft.Name = "cmdAutoDraft"
        Me.cmdAutoDraft.Size = New System.Drawing.Size(72, 17)
        Me.cmdAutoDraft.TabIndex = 14
        Me.cmdAutoDraft.Text = "AutoDraft"
        '
        'cboTrade
        '
        Me.cboTrade.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(Me.cboTrade, 2)
        Me.cboTrade.Location = New System.Drawing.Point(77, 49)
        Me.cboTrade.Name = "cboTrade"
        Me.cboTrade.Size = New System.Drawing.Size(142, 21)
        Me.cboTrade.TabIndex = 15
        Me.cboTrade.Text = "Trade To:"
        Me.ToolTip1.SetToolTip(Me.cboTrade, "Select the player you'd like to trade from list 2, click on the TRADE button, th" & _
                "en select the team you want to trade the player to from this list.")
        '
        'cboCold
        '
        Me.cboCold.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCold.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboCold.Location = New System.Drawing.Point(183, 91)
        Me.cboCold.Name = "cboCold"
        Me.cboCold.Size = New System.Drawing.Size(84, 21)
        Me.cboCold.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(3, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 22)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Stadium:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnA
        '
        Me.btnA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnA.Location = New System.Drawing.Point(0, 0)
        Me.btnA.Margin = New System.Windows.Forms.Padding(0)
        Me.btnA.Name = "btnA"
        Me.btnA.Size = New System.Drawing.Size(22, 22)
        Me.btnA.TabIndex = 0
        Me.btnA.Tag = "1"
        Me.btnA.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btnA, "A")
        Me.btnA.UseVisualStyleBackColor = True
        '
        'btnB
        '
        Me.btnB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB.Location = New System.Drawing.Point(0, 22)
        Me.btnB.Margin = New System.Windows.Forms.Padding(0)
        Me.btnB.Name = "btnB"
        Me.btnB.Size = New System.Drawing.Size(22, 22)
        Me.btnB.TabIndex = 1
        Me.btnB.Tag = "2"
        Me.btnB.Text = "B"
        Me.ToolTip1.SetToolTip(Me.btnB, "B")
        Me.btnB.UseVisualStyleBackColor = True
        '
        'btnC
        '
        Me.btnC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC.Location = New System.Drawing.Point(0, 44)
        Me.btnC.Margin = New System.Windows.Forms.Padding(0)
        Me.btnC.Name = "btnC"
        Me.btnC.Size = New System.Drawing.Size(22, 22)
        Me.btnC.TabIndex = 2
        Me.btnC.Tag = "3"
        Me.btnC.Text = "C"
        Me.ToolTip1.SetToolTip(Me.btnC, "C")
        Me.btnC.UseVisualStyleBackColor = True
        '
        'btnD
        '
        Me.btnD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD.Location = New System.Drawing.Point(0, 66)
        Me.btnD.Margin = New System.Windows.Forms.Padding(0)
        Me.btnD.Name = "btnD"
        Me.btnD.Size = New System.Drawing.Size(22, 22)
        Me.btnD.TabIndex = 3
        Me.btnD.Tag = "4"
        Me.btnD.Text = "D"
        Me.ToolTip1.SetToolTip(Me.btnD, "D")
        Me.btnD.UseVisualStyleBackColor = True
        '
        'btnE
        '
        Me.btnE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnE.Location = New System.Drawing.Point(0, 88)
        Me.btnE.Margin = New System.Windows.Forms.Padding(0)
        Me.btnE.Name = "btnE"
        Me.btnE.Size = New System.Drawing.Size(22, 22)
        Me.btnE.TabIndex = 4
        Me.btnE.Tag = "5"
        Me.btnE.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btnE, "E")
        Me.btnE.UseVisualStyleBackColor = True
        '
        'btnF
        '
        Me.btnF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF.Location = New System.Drawing.Point(0, 110)
        Me.btnF.Margin = New System.Windows.Forms.Padding(0)
        Me.btnF.Name = "btnF"
        Me.btnF.Size = New System.Drawing.Size(22, 22)
        Me.btnF.TabIndex = 5
        Me.btnF.Tag = "6"
        Me.btnF.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btnF, "F")
        Me.btnF.UseVisualStyleBackColor = True
        '
        'btnG
        '
        Me.btnG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnG.Location = New System.Drawing.Point(0, 132)
        Me.btnG.Margin = New System.Windows.Forms.Padding(0)
        Me.btnG.Name = "btnG"
        Me.btnG.Size = New System.Drawing.Size(22, 22)
        Me.btnG.TabIndex = 6
        Me.btnG.Tag = "7"
        Me.btnG.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnG, "G")
        Me.btnG.UseVisualStyleBackColor = True
        '
        'btnH
        '
        Me.btnH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnH.Location = New System.Drawing.Point(0, 154)
        Me.btnH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnH.Name = "btnH"
        Me.btnH.Size = New System.Drawing.Size(22, 22)
        Me.btnH.TabIndex = 7
        Me.btnH.Tag = "8"
        Me.btnH.Text = "H"
        Me.ToolTip1.SetToolTip(Me.btnH, "H")
        Me.btnH.UseVisualStyleBackColor = True
        '
        'btnI
        '
        Me.btnI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnI.Location = New System.Drawing.Point(0, 176)
        Me.btnI.Margin = New System.Windows.Forms.Padding(0)
        Me.btnI.Name = "btnI"
        Me.btnI.Size = New System.Drawing.Size(22, 22)
        Me.btnI.TabIndex = 8
        Me.btnI.Tag = "9"
        Me.btnI.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btnI, "I")
        Me.btnI.UseVisualStyleBackColor = True
        '
        'btnJ
        '
        Me.btnJ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJ.Location = New System.Drawing.Point(0, 198)
        Me.btnJ.Margin = New System.Windows.Forms.Padding(0)
        Me.btnJ.Name = "btnJ"
        Me.btnJ.Size = New System.Drawing.Size(22, 22)
        Me.btnJ.TabIndex = 9
        Me.btnJ.Tag = "10"
        Me.btnJ.Text = "J"
        Me.ToolTip1.SetToolTip(Me.btnJ, "J")
        Me.btnJ.UseVisualStyleBackColor = True
        '
        'btnKL
        '
        Me.btnKL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKL.Location = New System.Drawing.Point(0, 220)
        Me.btnKL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnKL.Name = "btnKL"
        Me.btnKL.Size = New System.Drawing.Size(22, 22)
        Me.btnKL.TabIndex = 10
        Me.btnKL.Tag = "11"
        Me.btnKL.Text = "K"
        Me.ToolTip1.SetToolTip(Me.btnKL, "K")
        Me.btnKL.UseVisualStyleBackColor = True
        '
        'btnL
        '
        Me.btnL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnL.Location = New System.Drawing.Point(0, 242)
        Me.btnL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnL.Name = "btnL"
        Me.btnL.Size = New System.Drawing.Size(22, 22)
        Me.btnL.TabIndex = 11
        Me.btnL.Tag = "12"
        Me.btnL.Text = "L"
        Me.ToolTip1.SetToolTip(Me.btnL, "L")
        Me.btnL.UseVisualStyleBackColor = True
        '
        'btnM
        '
        Me.btnM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnM.Location = New System.Drawing.Point(0, 264)
        Me.btnM.Margin = New System.Windows.Forms.Padding(0)
        Me.btnM.Name = "btnM"
        Me.btnM.Size = New System.Drawing.Size(22, 22)
        Me.btnM.TabIndex = 12
        Me.btnM.Tag = "13"
        Me.btnM.Text = "M"
        Me.ToolTip1.SetToolTip(Me.btnM, "M")
        Me.btnM.UseVisualStyleBackColor = True
        '
        'btnZ
        '
        Me.btnZ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZ.Location = New System.Drawing.Point(22, 264)
        Me.btnZ.Margin = New System.Windows.Forms.Padding(0)
        Me.btnZ.Name = "btnZ"
        Me.btnZ.Size = New System.Drawing.Size(22, 22)
        Me.btnZ.TabIndex = 25
        Me.btnZ.Tag = "26"
        Me.btnZ.Text = "Z"
        Me.ToolTip1.SetToolTip(Me.btnZ, "Z")
        Me.btnZ.UseVisualStyleBackColor = True
        '
        'btnY
        '
        Me.btnY.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnY.Location = New System.Drawing.Point(22, 242)
        Me.btnY.Margin = New System.Windows.Forms.Padding(0)
        Me.btnY.Name = "btnY"
        Me.btnY.Size = New System.Drawing.Size(22, 22)
        Me.btnY.TabIndex = 24
        Me.btnY.Tag = "25"
        Me.btnY.Text = "Y"
        Me.ToolTip1.SetToolTip(Me.btnY, "Y")
        Me.btnY.UseVisualStyleBackColor = True
        '
        'btnX
        '
        Me.btnX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnX.Location = New System.Drawing.Point(22, 220)
        Me.btnX.Margin = New System.Windows.Forms.Padding(0)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(22, 22)
        Me.btnX.TabIndex = 23
        Me.btnX.Tag = "24"
        Me.btnX.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnX, "X")
        Me.btnX.UseVisualStyleBackColor = True
        '
        'btnW
        '
        Me.btnW.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnW.Location = New System.Drawing.Point(22, 198)
        Me.btnW.Margin = New System.Windows.Forms.Padding(0)
        Me.btnW.Name = "btnW"
        Me.btnW.Size = New System.Drawing.Size(22, 22)
        Me.btnW.TabIndex = 22
        Me.btnW.Tag = "23"
        Me.btnW.Text = "W"
        Me.ToolTip1.SetToolTip(Me.btnW, "W")
        Me.btnW.UseVisualStyleBackColor = True
        '
        'btnV
        '
        Me.btnV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnV.Location = New System.Drawing.Point(22, 176)
        Me.btnV.Margin = New System.Windows.Forms.Padding(0)
        Me.btnV.Name = "btnV"
        Me.btnV.Size = New System.Drawing.Size(22, 22)
        Me.btnV.TabIndex = 21
        Me.btnV.Tag = "22"
        Me.btnV.Text = "V"
        Me.ToolTip1.SetToolTip(Me.btnV, "V")
        Me.btnV.UseVisualStyleBackColor = True
        '
        'btnU
        '
        Me.btnU.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnU.Location = New System.Drawing.Point(22, 154)
        Me.btnU.Margin = New System.Windows.Forms.Padding(0)
        Me.btnU.Name = "btnU"
        Me.btnU.Size = New System.Drawing.Size(22, 22)
        Me.btnU.TabIndex = 20
        Me.btnU.Tag = "21"
        Me.btnU.Text = "U"
        Me.ToolTip1.SetToolTip(Me.btnU, "U")
        Me.btnU.UseVisualStyleBackColor = True
        '
        'btnT
        '
        Me.btnT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnT.Location = New System.Drawing.Point(22, 132)
        Me.btnT.Margin = New System.Windows.Forms.Padding(0)
        Me.btnT.Name = "btnT"
        Me.btnT.Size = New System.Drawing.Size(22, 22)
        Me.btnT.TabIndex = 19
        Me.btnT.Tag = "20"
        Me.btnT.Text = "T"
        Me.ToolTip1.SetToolTip(Me.btnT, "T")
        Me.btnT.UseVisualStyleBackColor = True
        '
        'btnS
        '
        Me.btnS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.Location = New System.Drawing.Point(22, 110)
        Me.btnS.Margin = New System.Windows.Forms.Padding(0)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(22, 22)
        Me.btnS.TabIndex = 18
        Me.btnS.Tag = "19"
        Me.btnS.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btnS, "S")
        Me.btnS.UseVisualStyleBackColor = True
        '
        'btnR
        '
        Me.btnR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR.Location = New System.Drawing.Point(22, 88)
        Me.btnR.Margin = New System.Windows.Forms.Padding(0)
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(22, 22)
        Me.btnR.TabIndex = 17
        Me.btnR.Tag = "18"
        Me.btnR.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btnR, "R")
        Me.btnR.UseVisualStyleBackColor = True
        '
        'btnQ
        '
        Me.btnQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ.Location = New System.Drawing.Point(22, 66)
        Me.btnQ.Margin = New System.Windows.Forms.Padding(0)
        Me.btnQ.Name = "btnQ"
        Me.btnQ.Size = New System.Drawing.Size(22, 22)
        Me.btnQ.TabIndex = 16
        Me.btnQ.Tag = "17"
        Me.btnQ.Text = "Q"
        Me.ToolTip1.SetToolTip(Me.btnQ, "Q")
        Me.btnQ.UseVisualStyleBackColor = True
        '
        'btnPL
        '
        Me.btnPL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPL.Location = New System.Drawing.Point(22, 44)
        Me.btnPL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPL.Name = "btnPL"
        Me.btnPL.Size = New System.Drawing.Size(22, 22)
        Me.btnPL.TabIndex = 15
        Me.btnPL.Tag = "16"
        Me.btnPL.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btnPL, "P")
        Me.btnPL.UseVisualStyleBackColor = True
        '
        'btnO
        '
        Me.btnO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnO.Location = New System.Drawing.Point(22, 22)
        Me.btnO.Margin = New System.Windows.Forms.Padding(0)
        Me.btnO.Name = "btnO"
        Me.btnO.Size = New System.Drawing.Size(22, 22)
        Me.btnO.TabIndex = 14
        Me.btnO.Tag = "15"
        Me.btnO.Text = "O"
        Me.ToolTip1.SetToolTip(Me.btnO, "O")
        Me.btnO.UseVisualStyleBackColor = True
        '
        'btnN
        '
        Me.btnN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnN.Location = New System.Drawing.Point(22, 0)
        Me.btnN.Margin = New System.Windows.Forms.Padding(0)
        Me.btnN.Name = "btnN"
        Me.btnN.Size = New System.Drawing.Size(22, 22)
        Me.btnN.TabIndex = 13
        Me.btnN.Tag = "14"
        Me.btnN.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btnN, "N")
        Me.btnN.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 18)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Exclude:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label4, "Check the items you would like to exclude when ranking the players")
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(Me.txtSearch, 3)
        Me.txtSearch.Location = New System.Drawing.Point(77, 3)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(216, 20)
        Me.txtSearch.TabIndex = 21
        '
        'lblFindPlayer
        '
        Me.lblFindPlayer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFindPlayer.ForeColor = System.Drawing.Color.Firebrick
        Me.lblFindPlayer.Location = New System.Drawing.Point(3, 0)
        Me.lblFindPlayer.Name = "lblFindPlayer"
        Me.lblFindPlayer.Size = New System.Drawing.Size(68, 23)
        Me.lblFindPlayer.TabIndex = 22
        Me.lblFindPlayer.Text = "Find:"
        Me.lblFindPlayer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel7.SetColumnSpan(Me.ProgressBar1, 2)
        Me.ProgressBar1.ForeColor = System.Drawing.Color.LimeGreen
        Me.ProgressBar1.Location = New System.Drawing.Point(225, 49)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(142, 19)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 23
        '
        'cmdForeground
        '
        Me.cmdForeground.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.SetColumnSpan(Me.cmdForeground, 2)
        Me.cmdForeground.Location = New System.Drawing.Point(67, 49)
        Me.cmdForeground.Name = "cmdForeground"
        Me.cmdForeground.Size = New System.Drawing.Size(122, 19)
        Me.cmdForeground.TabIndex = 24
        Me.cmdForeground.Text = "Foreground"
        '
        'cmdBackground
        '
        Me.cmdBackground.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.SetColumnSpan(Me.cmdBackground, 2)
        Me.cmdBackground.Location = New System.Drawing.Point(195, 49)
        Me.cmdBackground.Name = "cmdBackground"
        Me.cmdBackground.Size = New System.Drawing.Size(122, 19)
        Me.cmdBackground.TabIndex = 25
        Me.cmdBackground.Text = "Background"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel9.SetRowSpan(Me.PictureBox1, 2)
        Me.PictureBox1.Size = New System.Drawing.Size(68, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'lblHelmet
        '
        Me.lblHelmet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel9.SetColumnSpan(Me.lblHelmet, 2)
        Me.lblHelmet.Location = New System.Drawing.Point(3, 48)
        Me.lblHelmet.Name = "lblHelmet"
        Me.lblHelmet.Size = New System.Drawing.Size(118, 17)
        Me.lblHelmet.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(77, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(44, 26)
        Me.Button1.TabIndex = 28
        '
        'Button2
        '
        Me.Button2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(373, 49)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 19)
        Me.Button2.TabIndex = 29
        Me.Button2.Text = "AutoPlace"
        '
        'txt1
        '
        Me.txt1.Location = New System.Drawing.Point(388, 28)
        Me.txt1.Multiline = True
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(8, 8)
        Me.txt1.TabIndex = 30
        Me.txt1.Visible = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'btnK
        '
        Me.btnK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnK.Location = New System.Drawing.Point(259, 26)
        Me.btnK.Name = "btnK"
        Me.btnK.Size = New System.Drawing.Size(58, 17)
        Me.btnK.TabIndex = 70
        Me.btnK.Text = "K"
        '
        'btnP
        '
        Me.btnP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnP.Location = New System.Drawing.Point(195, 26)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(58, 17)
        Me.btnP.TabIndex = 69
        Me.btnP.Text = "P"
        '
        'btnDB
        '
        Me.btnDB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDB.Location = New System.Drawing.Point(131, 26)
        Me.btnDB.Name = "btnDB"
        Me.btnDB.Size = New System.Drawing.Size(58, 17)
        Me.btnDB.TabIndex = 68
        Me.btnDB.Text = "DB"
        '
        'btnLB
        '
        Me.btnLB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLB.Location = New System.Drawing.Point(67, 26)
        Me.btnLB.Name = "btnLB"
        Me.btnLB.Size = New System.Drawing.Size(58, 17)
        Me.btnLB.TabIndex = 67
        Me.btnLB.Text = "LB"
        '
        'btnDL
        '
        Me.btnDL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDL.Location = New System.Drawing.Point(3, 26)
        Me.btnDL.Name = "btnDL"
        Me.btnDL.Size = New System.Drawing.Size(58, 17)
        Me.btnDL.TabIndex = 66
        Me.btnDL.Text = "DL"
        '
        'btnTE
        '
        Me.btnTE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTE.Location = New System.Drawing.Point(259, 3)
        Me.btnTE.Name = "btnTE"
        Me.btnTE.Size = New System.Drawing.Size(58, 17)
        Me.btnTE.TabIndex = 65
        Me.btnTE.Text = "TE"
        '
        'btnWR
        '
        Me.btnWR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWR.Location = New System.Drawing.Point(195, 3)
        Me.btnWR.Name = "btnWR"
        Me.btnWR.Size = New System.Drawing.Size(58, 17)
        Me.btnWR.TabIndex = 64
        Me.btnWR.Text = "WR"
        '
        'btnRB
        '
        Me.btnRB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRB.Location = New System.Drawing.Point(131, 3)
        Me.btnRB.Name = "btnRB"
        Me.btnRB.Size = New System.Drawing.Size(58, 17)
        Me.btnRB.TabIndex = 63
        Me.btnRB.Text = "RB"
        '
        'btnQB
        '
        Me.btnQB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQB.Location = New System.Drawing.Point(67, 3)
        Me.btnQB.Name = "btnQB"
        Me.btnQB.Size = New System.Drawing.Size(58, 17)
        Me.btnQB.TabIndex = 62
        Me.btnQB.Text = "QB"
        '
        'btnOL
        '
        Me.btnOL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOL.Location = New System.Drawing.Point(3, 3)
        Me.btnOL.Name = "btnOL"
        Me.btnOL.Size = New System.Drawing.Size(58, 17)
        Me.btnOL.TabIndex = 61
        Me.btnOL.Text = "OL"
        '
        'btnAll
        '
        Me.btnAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAll.Location = New System.Drawing.Point(3, 49)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(58, 19)
        Me.btnAll.TabIndex = 71
        Me.btnAll.Text = "All"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Football7\Help\help_org.chm"
        '
        'cboPrecipitation
        '
        Me.cboPrecipitation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPrecipitation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrecipitation.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboPrecipitation.Location = New System.Drawing.Point(273, 91)
        Me.cboPrecipitation.Name = "cboPrecipitation"
        Me.cboPrecipitation.Size = New System.Drawing.Size(84, 21)
        Me.cboPrecipitation.TabIndex = 74
        '
        'cboWind
        '
        Me.cboWind.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboWind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWind.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboWind.Location = New System.Drawing.Point(363, 91)
        Me.cboWind.Name = "cboWind"
        Me.cboWind.Size = New System.Drawing.Size(84, 21)
        Me.cboWind.TabIndex = 75
        '
        'cboHot
        '
        Me.cboHot.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHot.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboHot.Location = New System.Drawing.Point(93, 91)
        Me.cboHot.Name = "cboHot"
        Me.cboHot.Size = New System.Drawing.Size(84, 21)
        Me.cboHot.TabIndex = 76
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(93, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 22)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Hot:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(183, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 22)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Cold:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(273, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 22)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "Precip:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(363, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 22)
        Me.Label8.TabIndex = 80
        Me.Label8.Text = "Windy:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label9, 5)
        Me.Label9.Location = New System.Drawing.Point(3, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(444, 22)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "Weather Effects: (0=Not Likely, 10=Very Likely)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(36, 20)
        Me.btnSave.TabIndex = 84
        '
        'cboTurf
        '
        Me.cboTurf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTurf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTurf.Items.AddRange(New Object() {"Grass", "Turf"})
        Me.cboTurf.Location = New System.Drawing.Point(3, 91)
        Me.cboTurf.Name = "cboTurf"
        Me.cboTurf.Size = New System.Drawing.Size(84, 21)
        Me.cboTurf.TabIndex = 82
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 22)
        Me.Label10.TabIndex = 83
        Me.Label10.Text = "Surface:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(225, 26)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(68, 17)
        Me.btnEdit.TabIndex = 83
        Me.btnEdit.Text = "Edit"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnExit, Me.ToolStripDropDownButton1, Me.cboSwitch, Me.txtTeamInitials, Me.tbProgressBar1, Me.tbTxt})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(960, 33)
        Me.ToolStrip1.TabIndex = 84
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
        Me.tbBtnExit.ToolTipText = "Exit"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnPrintRoster, Me.tbBtnPrintDepthChart})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 30)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ToolTipText = "Print"
        '
        'tbBtnPrintRoster
        '
        Me.tbBtnPrintRoster.Name = "tbBtnPrintRoster"
        Me.tbBtnPrintRoster.Size = New System.Drawing.Size(166, 22)
        Me.tbBtnPrintRoster.Text = "Print Roster"
        '
        'tbBtnPrintDepthChart
        '
        Me.tbBtnPrintDepthChart.Name = "tbBtnPrintDepthChart"
        Me.tbBtnPrintDepthChart.Size = New System.Drawing.Size(166, 22)
        Me.tbBtnPrintDepthChart.Text = "Print Depth Chart"
        '
        'cboSwitch
        '
        Me.cboSwitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSwitch.Name = "cboSwitch"
        Me.cboSwitch.Size = New System.Drawing.Size(121, 33)
        '
        'txtTeamInitials
        '
        Me.txtTeamInitials.AutoSize = False
        Me.txtTeamInitials.BackColor = System.Drawing.Color.Black
        Me.txtTeamInitials.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTeamInitials.ForeColor = System.Drawing.Color.White
        Me.txtTeamInitials.MaxLength = 3
        Me.txtTeamInitials.Name = "txtTeamInitials"
        Me.txtTeamInitials.Padding = New System.Windows.Forms.Padding(1)
        Me.txtTeamInitials.ReadOnly = True
        Me.txtTeamInitials.Size = New System.Drawing.Size(36, 21)
        Me.txtTeamInitials.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbProgressBar1
        '
        Me.tbProgressBar1.ForeColor = System.Drawing.Color.Green
        Me.tbProgressBar1.Name = "tbProgressBar1"
        Me.tbProgressBar1.Size = New System.Drawing.Size(84, 30)
        Me.tbProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'tbTxt
        '
        Me.tbTxt.BackColor = System.Drawing.Color.White
        Me.tbTxt.ForeColor = System.Drawing.Color.Green
        Me.tbTxt.Name = "tbTxt"
        Me.tbTxt.ReadOnly = True
        Me.tbTxt.Size = New System.Drawing.Size(667, 23)
        '
        'lblCurrentTeam
        '
        Me.lblCurrentTeam.AutoSize = True
        Me.lblCurrentTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTeam.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentTeam.Location = New System.Drawing.Point(20, 31)
        Me.lblCurrentTeam.Name = "lblCurrentTeam"
        Me.lblCurrentTeam.Size = New System.Drawing.Size(0, 17)
        Me.lblCurrentTeam.TabIndex = 85
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(797, 31)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(25, 20)
        Me.TextBox1.TabIndex = 86
        Me.TextBox1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Location = New System.Drawing.Point(457, 439)
        Me.Panel1.Name = "Panel1"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel1, 2)
        Me.Panel1.Size = New System.Drawing.Size(0, 0)
        Me.Panel1.TabIndex = 87
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel5.Location = New System.Drawing.Point(457, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(0, 0)
        Me.Panel5.TabIndex = 91
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.36842!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.263158!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.36842!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel8, 2, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.10131!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 61.90549!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.99321!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(960, 524)
        Me.TableLayoutPanel1.TabIndex = 93
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnZ, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.btnA, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnY, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.btnN, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnX, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.btnB, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnW, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.btnO, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnV, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.btnC, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnU, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.btnPL, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnT, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.btnD, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnS, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.btnQ, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnM, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.btnE, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btnL, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.btnR, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btnKL, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.btnF, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.btnJ, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.btnG, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.btnI, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.btnH, 0, 7)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(457, 121)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 14
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(44, 312)
        Me.TableLayoutPanel2.TabIndex = 93
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label5, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.cboPrecipitation, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label7, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.cboTurf, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.cboCold, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.cboHot, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.cboWind, 4, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtStadium, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel10, 4, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(507, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(450, 112)
        Me.TableLayoutPanel3.TabIndex = 85
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label11, 4)
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(354, 22)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "Stadium and Weather Effects:"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.ListBox1, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.ListBox2, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.ListBox3, 0, 1)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(363, 3)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel3.SetRowSpan(Me.TableLayoutPanel10, 2)
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(84, 38)
        Me.TableLayoutPanel10.TabIndex = 86
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(45, 3)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(22, 4)
        Me.ListBox1.TabIndex = 85
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Location = New System.Drawing.Point(45, 29)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(23, 4)
        Me.ListBox2.TabIndex = 86
        Me.ListBox2.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 15
        Me.ListBox3.Location = New System.Drawing.Point(3, 29)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(22, 4)
        Me.ListBox3.TabIndex = 87
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(448, 112)
        Me.TableLayoutPanel4.TabIndex = 94
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.SetColumnSpan(Me.TabControl1, 2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TableLayoutPanel4.SetRowSpan(Me.TabControl1, 2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(442, 106)
        Me.TabControl1.TabIndex = 85
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(434, 80)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "BA's Top 5"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 6
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.Controls.Add(Me.CheckBox4, 5, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.CheckBox3, 4, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.CheckBox2, 3, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.chkInjury, 2, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.lstTop5, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.chkAge, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(428, 74)
        Me.TableLayoutPanel11.TabIndex = 1
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(358, 3)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(67, 12)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Text = "CheckBox1"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(287, 3)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(65, 12)
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Text = "CheckBox1"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(216, 3)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(65, 12)
        Me.CheckBox2.TabIndex = 4
        Me.CheckBox2.Text = "CheckBox1"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'chkInjury
        '
        Me.chkInjury.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkInjury.AutoSize = True
        Me.chkInjury.Location = New System.Drawing.Point(145, 3)
        Me.chkInjury.Name = "chkInjury"
        Me.chkInjury.Size = New System.Drawing.Size(65, 12)
        Me.chkInjury.TabIndex = 3
        Me.chkInjury.Text = "Injury"
        Me.chkInjury.UseVisualStyleBackColor = True
        '
        'lstTop5
        '
        Me.TableLayoutPanel11.SetColumnSpan(Me.lstTop5, 6)
        Me.lstTop5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTop5.FormattingEnabled = True
        Me.lstTop5.Location = New System.Drawing.Point(3, 21)
        Me.lstTop5.Name = "lstTop5"
        Me.lstTop5.Size = New System.Drawing.Size(422, 43)
        Me.lstTop5.TabIndex = 0
        '
        'chkAge
        '
        Me.chkAge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAge.AutoSize = True
        Me.chkAge.Location = New System.Drawing.Point(74, 3)
        Me.chkAge.Name = "chkAge"
        Me.chkAge.Size = New System.Drawing.Size(65, 12)
        Me.chkAge.TabIndex = 1
        Me.chkAge.Text = "Age"
        Me.chkAge.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtNotes)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(434, 80)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Notes for Reports:"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(3, 3)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(428, 74)
        Me.txtNotes.TabIndex = 72
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 95.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.VScroll1, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.List1, 0, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 121)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(448, 312)
        Me.TableLayoutPanel5.TabIndex = 95
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.List2, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(507, 121)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(450, 312)
        Me.TableLayoutPanel6.TabIndex = 96
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 6
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel7.Controls.Add(Me.Button2, 5, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.btnEdit, 3, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.cboTrade, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.lblFindPlayer, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.cmdTrade, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.txtSearch, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.cmdSearch, 4, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.combo2, 5, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.cmdAdd, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.cmdDisplay, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.cmdRemove, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.ProgressBar1, 3, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.cmdAutoDraft, 5, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 439)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(448, 71)
        Me.TableLayoutPanel7.TabIndex = 97
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 7
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel8.Controls.Add(Me.btnAll, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.btnOL, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.btnK, 4, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.btnQB, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.btnP, 3, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.btnRB, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.btnDB, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.btnWR, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.btnLB, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.btnTE, 4, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.btnDL, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.cmdForeground, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel9, 5, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.cmdBackground, 3, 2)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(507, 439)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(450, 71)
        Me.TableLayoutPanel8.TabIndex = 98
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel8.SetColumnSpan(Me.TableLayoutPanel9, 2)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblHelmet, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Button1, 1, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(323, 3)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 3
        Me.TableLayoutPanel8.SetRowSpan(Me.TableLayoutPanel9, 3)
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(124, 65)
        Me.TableLayoutPanel9.TabIndex = 72
        '
        'frmDraft
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(960, 557)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lblCurrentTeam)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txt1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmDraft"
        Me.ShowInTaskbar = False
        Me.Text = "RENMEFEN Draft Module"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
