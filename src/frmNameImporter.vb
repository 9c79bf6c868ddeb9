Option Strict Off
Option Explicit On
Partial Public Class frmNameImporter
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNameImporter))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuOpenFile = New System.Windows.Forms.MenuItem
        Me.mnuOpenCSVShort = New System.Windows.Forms.MenuItem
        Me.mnuOpenCSVUniversal = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuSelectAll = New System.Windows.Forms.MenuItem
        Me.mnuSelectNone = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuTransfer = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.List1 = New System.Windows.Forms.CheckedListBox
        Me.List2 = New System.Windows.Forms.CheckedListBox
        Me.List3 = New System.Windows.Forms.CheckedListBox
        Me.List4 = New System.Windows.Forms.CheckedListBox
        Me.List5 = New System.Windows.Forms.CheckedListBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.List6 = New System.Windows.Forms.CheckedListBox
        Me.List7 = New System.Windows.Forms.CheckedListBox
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.chkInjury = New System.Windows.Forms.CheckBox
        Me.chkNFL = New System.Windows.Forms.CheckBox
        Me.chkBirth = New System.Windows.Forms.CheckBox
        Me.chkUniform = New System.Windows.Forms.CheckBox
        Me.chkPosition = New System.Windows.Forms.CheckBox
        Me.chkLastName = New System.Windows.Forms.CheckBox
        Me.chkFirstName = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.List8 = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtGames = New System.Windows.Forms.TextBox
        Me.List9 = New System.Windows.Forms.CheckedListBox
        Me.lblFileName = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbBtnExit = New System.Windows.Forms.ToolStripButton
        Me.tbBtnOpenCSV = New System.Windows.Forms.ToolStripButton
        Me.tbBtnImport = New System.Windows.Forms.ToolStripButton
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.txLblFileName = New System.Windows.Forms.ToolStripLabel
        Me.txtFoundLabels = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkAddNewPlayers = New System.Windows.Forms.CheckBox
        Me.chkAddNewData = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem5, Me.MenuItem8, Me.MenuItem10})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenFile, Me.MenuItem3, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuOpenFile
        '
        Me.mnuOpenFile.Index = 0
        Me.mnuOpenFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenCSVShort, Me.mnuOpenCSVUniversal})
        Me.mnuOpenFile.Text = "&Open CSV File"
        '
        'mnuOpenCSVShort
        '
        Me.mnuOpenCSVShort.Index = 0
        Me.mnuOpenCSVShort.Text = "&Short CSV"
        '
        'mnuOpenCSVUniversal
        '
        Me.mnuOpenCSVUniversal.Index = 1
        Me.mnuOpenCSVUniversal.Text = "&Universal CSV"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelectAll, Me.mnuSelectNone})
        Me.MenuItem5.Text = "&Select"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Index = 0
        Me.mnuSelectAll.Text = "Select &All"
        '
        'mnuSelectNone
        '
        Me.mnuSelectNone.Index = 1
        Me.mnuSelectNone.Text = "Select &None"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTransfer})
        Me.MenuItem8.Text = "&Transfer"
        '
        'mnuTransfer
        '
        Me.mnuTransfer.Index = 0
        Me.mnuTransfer.Text = "&Transfer Selected Names to Current Player File"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp})
        Me.MenuItem10.Text = "&Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp.Text = "&Help            F1"
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(48, 90)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(608, 344)
        Me.List1.TabIndex = 0
        Me.List1.Visible = False
        '
        'List2
        '
        Me.List2.Location = New System.Drawing.Point(56, 90)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(72, 19)
        Me.List2.TabIndex = 1
        Me.List2.Visible = False
        '
        'List3
        '
        Me.List3.Location = New System.Drawing.Point(128, 90)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(72, 19)
        Me.List3.TabIndex = 2
        Me.List3.Visible = False
        '
        'List4
        '
        Me.List4.Location = New System.Drawing.Point(200, 90)
        Me.List4.Name = "List4"
        Me.List4.Size = New System.Drawing.Size(72, 19)
        Me.List4.TabIndex = 3
        Me.List4.Visible = False
        '
        'List5
        '
        Me.List5.Location = New System.Drawing.Point(272, 90)
        Me.List5.Name = "List5"
        Me.List5.Size = New System.Drawing.Size(72, 19)
        Me.List5.TabIndex = 4
        Me.List5.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        '
        'List6
        '
        Me.List6.Location = New System.Drawing.Point(344, 90)
        Me.List6.Name = "List6"
        Me.List6.Size = New System.Drawing.Size(72, 19)
        Me.List6.TabIndex = 6
        Me.List6.Visible = False
        '
        'List7
        '
        Me.List7.Location = New System.Drawing.Point(328, 90)
        Me.List7.Name = "List7"
        Me.List7.Size = New System.Drawing.Size(120, 124)
        Me.List7.TabIndex = 7
        Me.List7.Visible = False
        '
        'txtSeason
        '
        Me.txtSeason.Location = New System.Drawing.Point(256, 67)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(50, 20)
        Me.txtSeason.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(208, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Season:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.chkInjury)
        Me.GroupBox1.Controls.Add(Me.chkNFL)
        Me.GroupBox1.Controls.Add(Me.chkBirth)
        Me.GroupBox1.Controls.Add(Me.chkUniform)
        Me.GroupBox1.Controls.Add(Me.chkPosition)
        Me.GroupBox1.Controls.Add(Me.chkLastName)
        Me.GroupBox1.Controls.Add(Me.chkFirstName)
        Me.GroupBox1.Location = New System.Drawing.Point(661, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 289)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Included Categories"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(16, 264)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(168, 16)
        Me.CheckBox10.TabIndex = 10
        Me.CheckBox10.Text = "First Name"
        Me.CheckBox10.Visible = False
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(16, 240)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(168, 16)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Text = "First Name"
        Me.CheckBox9.Visible = False
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(16, 216)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(168, 16)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Text = "First Name"
        Me.CheckBox8.Visible = False
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(16, 192)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(168, 16)
        Me.CheckBox7.TabIndex = 7
        Me.CheckBox7.Text = "First Name"
        Me.CheckBox7.Visible = False
        '
        'chkInjury
        '
        Me.chkInjury.Checked = True
        Me.chkInjury.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInjury.Location = New System.Drawing.Point(16, 168)
        Me.chkInjury.Name = "chkInjury"
        Me.chkInjury.Size = New System.Drawing.Size(168, 16)
        Me.chkInjury.TabIndex = 6
        Me.chkInjury.Text = "Injury"
        Me.chkInjury.Visible = False
        '
        'chkNFL
        '
        Me.chkNFL.Checked = True
        Me.chkNFL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFL.Location = New System.Drawing.Point(16, 144)
        Me.chkNFL.Name = "chkNFL"
        Me.chkNFL.Size = New System.Drawing.Size(168, 16)
        Me.chkNFL.TabIndex = 5
        Me.chkNFL.Text = "Actual Team"
        Me.chkNFL.Visible = False
        '
        'chkBirth
        '
        Me.chkBirth.Checked = True
        Me.chkBirth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBirth.Location = New System.Drawing.Point(16, 120)
        Me.chkBirth.Name = "chkBirth"
        Me.chkBirth.Size = New System.Drawing.Size(168, 16)
        Me.chkBirth.TabIndex = 4
        Me.chkBirth.Text = "Year of Birth"
        Me.chkBirth.Visible = False
        '
        'chkUniform
        '
        Me.chkUniform.Checked = True
        Me.chkUniform.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUniform.Location = New System.Drawing.Point(16, 24)
        Me.chkUniform.Name = "chkUniform"
        Me.chkUniform.Size = New System.Drawing.Size(168, 16)
        Me.chkUniform.TabIndex = 3
        Me.chkUniform.Text = "Uniform Number"
        Me.chkUniform.Visible = False
        '
        'chkPosition
        '
        Me.chkPosition.Location = New System.Drawing.Point(16, 96)
        Me.chkPosition.Name = "chkPosition"
        Me.chkPosition.Size = New System.Drawing.Size(168, 16)
        Me.chkPosition.TabIndex = 2
        Me.chkPosition.Text = "Position"
        '
        'chkLastName
        '
        Me.chkLastName.Checked = True
        Me.chkLastName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLastName.Location = New System.Drawing.Point(16, 48)
        Me.chkLastName.Name = "chkLastName"
        Me.chkLastName.Size = New System.Drawing.Size(168, 16)
        Me.chkLastName.TabIndex = 1
        Me.chkLastName.Text = "Last Name"
        Me.chkLastName.Visible = False
        '
        'chkFirstName
        '
        Me.chkFirstName.Checked = True
        Me.chkFirstName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFirstName.Location = New System.Drawing.Point(16, 72)
        Me.chkFirstName.Name = "chkFirstName"
        Me.chkFirstName.Size = New System.Drawing.Size(168, 16)
        Me.chkFirstName.TabIndex = 0
        Me.chkFirstName.Text = "First Name"
        Me.chkFirstName.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Football7\Help\help_org.chm"
        '
        'List8
        '
        Me.List8.Location = New System.Drawing.Point(56, 186)
        Me.List8.Name = "List8"
        Me.List8.Size = New System.Drawing.Size(72, 19)
        Me.List8.TabIndex = 11
        Me.List8.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(318, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Games:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGames
        '
        Me.txtGames.Location = New System.Drawing.Point(366, 67)
        Me.txtGames.Name = "txtGames"
        Me.txtGames.Size = New System.Drawing.Size(50, 20)
        Me.txtGames.TabIndex = 12
        Me.txtGames.Text = "16"
        '
        'List9
        '
        Me.List9.Location = New System.Drawing.Point(128, 186)
        Me.List9.Name = "List9"
        Me.List9.Size = New System.Drawing.Size(72, 19)
        Me.List9.TabIndex = 14
        Me.List9.Visible = False
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFileName.ForeColor = System.Drawing.Color.Firebrick
        Me.lblFileName.Location = New System.Drawing.Point(0, 0)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(0, 13)
        Me.lblFileName.TabIndex = 15
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnExit, Me.tbBtnOpenCSV, Me.tbBtnImport, Me.ProgressBar1, Me.txLblFileName})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 13)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1280, 25)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbBtnExit
        '
        Me.tbBtnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnExit.Image = CType(resources.GetObject("tbBtnExit.Image"), System.Drawing.Image)
        Me.tbBtnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnExit.Name = "tbBtnExit"
        Me.tbBtnExit.Size = New System.Drawing.Size(23, 22)
        Me.tbBtnExit.ToolTipText = "Close"
        '
        'tbBtnOpenCSV
        '
        Me.tbBtnOpenCSV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnOpenCSV.Image = CType(resources.GetObject("tbBtnOpenCSV.Image"), System.Drawing.Image)
        Me.tbBtnOpenCSV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnOpenCSV.Name = "tbBtnOpenCSV"
        Me.tbBtnOpenCSV.Size = New System.Drawing.Size(23, 22)
        Me.tbBtnOpenCSV.ToolTipText = "Open CSV"
        '
        'tbBtnImport
        '
        Me.tbBtnImport.BackColor = System.Drawing.SystemColors.Control
        Me.tbBtnImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnImport.Image = CType(resources.GetObject("tbBtnImport.Image"), System.Drawing.Image)
        Me.tbBtnImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnImport.Name = "tbBtnImport"
        Me.tbBtnImport.Size = New System.Drawing.Size(23, 22)
        Me.tbBtnImport.ToolTipText = "Import Stats"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.DarkGreen
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Padding = New System.Windows.Forms.Padding(5)
        Me.ProgressBar1.Size = New System.Drawing.Size(58, 22)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'txLblFileName
        '
        Me.txLblFileName.Name = "txLblFileName"
        Me.txLblFileName.Size = New System.Drawing.Size(0, 22)
        Me.txLblFileName.ToolTipText = "File Name"
        '
        'txtFoundLabels
        '
        Me.txtFoundLabels.Location = New System.Drawing.Point(48, 90)
        Me.txtFoundLabels.Multiline = True
        Me.txtFoundLabels.Name = "txtFoundLabels"
        Me.txtFoundLabels.Size = New System.Drawing.Size(608, 446)
        Me.txtFoundLabels.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(51, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Labels Found in This CSV File:"
        '
        'chkAddNewPlayers
        '
        Me.chkAddNewPlayers.AutoSize = True
        Me.chkAddNewPlayers.Location = New System.Drawing.Point(545, 69)
        Me.chkAddNewPlayers.Name = "chkAddNewPlayers"
        Me.chkAddNewPlayers.Size = New System.Drawing.Size(107, 17)
        Me.chkAddNewPlayers.TabIndex = 19
        Me.chkAddNewPlayers.Text = "Add New Players"
        Me.chkAddNewPlayers.UseVisualStyleBackColor = True
        '
        'chkAddNewData
        '
        Me.chkAddNewData.AutoSize = True
        Me.chkAddNewData.Location = New System.Drawing.Point(545, 39)
        Me.chkAddNewData.Name = "chkAddNewData"
        Me.chkAddNewData.Size = New System.Drawing.Size(173, 17)
        Me.chkAddNewData.TabIndex = 20
        Me.chkAddNewData.Text = "Add New Data to Present Data"
        Me.chkAddNewData.UseVisualStyleBackColor = True
        '
        'frmNameImporter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1280, 677)
        Me.Controls.Add(Me.chkAddNewData)
        Me.Controls.Add(Me.chkAddNewPlayers)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFoundLabels)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtGames)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSeason)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.List5)
        Me.Controls.Add(Me.List4)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List6)
        Me.Controls.Add(Me.List7)
        Me.Controls.Add(Me.List8)
        Me.Controls.Add(Me.List9)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmNameImporter"
        Me.ShowInTaskbar = False
        Me.Text = "Name Importer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenFile.Click

    End Sub

    ''' <summary>
    ''' Appends a blank player record to the open player file and makes it the current record. It
    ''' overwrites whatever record Player held before the call.
    ''' </summary>
    Public Sub CreateNewPlayer()
        ' Short is enough as the loop counter, since the largest index cleared below is 41, in
        ' TeamStats.
        Dim c As Short

        ' Must come before FilePut so the new record goes one past the last record instead of
        ' overwriting it.
        PlayerLastRecord = PlayerLastRecord + 1

        ' Text fields are set to a single space and the numeric arrays below to zero, so no field
        ' keeps a value from the previous record.
        Player.FirstName = " "
        Player.LastName = " "
        Player.Nickname = " "
        Player.Position1 = " "
        Player.Position2 = " "
        Player.Position3 = " "

        Player.Age = " "
        Player.Injury = " "

        ' Clears indices 0 to 12 of each of the six rating arrays, so every one of them must hold
        ' at least 13 entries.
        For c = 0 To 12
            Player.RatingA(c) = 0
            Player.RatingB(c) = 0
            Player.RatingC(c) = 0
            Player.RatingD(c) = 0
            Player.RatingE(c) = 0
            Player.RatingX(c) = 0
        Next c
        ' Clears indices 0 to 20 of each stats array in one pass. TeamStats gets a second write
        ' per pass at the offset below.
        For c = 0 To 20
            Player.PassStats(c) = 0
            Player.RushStats(c) = 0
            Player.RecStats(c) = 0
            Player.DefStats(c) = 0
            Player.PuntStats(c) = 0
            Player.KickStats(c) = 0
            Player.PuntRetStats(c) = 0
            Player.KickRetStats(c) = 0
            Player.GeneralStats(c) = 0
            Player.TeamStats(c) = 0
            ' Covers TeamStats indices 21 to 41, so this loop clears 0 through 41.
            Player.TeamStats(c + 21) = 0
            Player.PFFStats(c) = 0
            Player.PFFStats2(c) = 0
        Next c
        ' FutureStats3 is cleared only for indices 0 to 19, one fewer than the stats loop above.
        For c = 0 To 19
            Player.FutureStats3(c) = 0
        Next c

        Player.KRRating = " "
        Player.KRLetter = " "
        Player.KRLong = " "
        Player.PRRating = " "
        Player.PRLetter = " "
        Player.PRLong = " "
        Player.PRFairCatch = " "
        Player.KCRating = " "
        Player.KCLetter = " "
        Player.PCRating = " "
        Player.PCLetter = " "
        Player.RetLetter = " "
        Player.RetLong = " "
        Player.Audible = " "
        Player.Interception = " "
        Player.Fumble = " "
        Player.Fatigue = " "
        ' New players start with status "A" in all five leagues.
        Player.League1Status = "A"
        Player.League2Status = "A"
        Player.League3Status = "A"
        Player.League4Status = "A"
        Player.League5Status = "A"
        Player.LongFreq = " "
        Player.Draft = " "
        Player.CardLink = " "
        Player.CodeNumber = " "
        Player.Nickname = " "
        Player.Salary1 = " "
        Player.Salary2 = " "
        Player.Salary3 = " "
        Player.Salary4 = " "
        Player.Salary5 = " "
        Player.Extra = " "
        ' Each new record is stamped with this fixed version string, unlike the blank fields
        ' around it.
        Player.Version = "4SSV5.2"


        ' FilePut with a record number writes all of Player into that slot of the file opened as
        ' PlayerNum, so that file must already be open before this call.
        FilePut(PlayerNum, Player, PlayerLastRecord)
        ' Later edits then go to the new record.
        PlayerCurrentRecord = PlayerLastRecord

    End Sub
End Class
