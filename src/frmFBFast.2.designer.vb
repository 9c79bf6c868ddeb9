Partial Class frmFBFast
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFBFast))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuStats = New System.Windows.Forms.MenuItem()
        Me.mnuViewInjuries = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuDisplayProgrammerPanel = New System.Windows.Forms.MenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.grpYesNo = New System.Windows.Forms.GroupBox()
        Me.rdoYesNo3 = New System.Windows.Forms.RadioButton()
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.lblDefAction = New System.Windows.Forms.Label()
        Me.lblResult = New System.Windows.Forms.TextBox()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.pb2 = New System.Windows.Forms.ProgressBar()
        Me.pb3 = New System.Windows.Forms.ProgressBar()
        Me.pb4 = New System.Windows.Forms.ProgressBar()
        Me.pb5 = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtTimer = New System.Windows.Forms.TextBox()
        Me.lblGameNumber = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.btnQuarter = New System.Windows.Forms.Button()
        Me.lblWeather = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlProgrammer = New System.Windows.Forms.Panel()
        Me.txtTrack = New System.Windows.Forms.TextBox()
        Me.numPass = New System.Windows.Forms.NumericUpDown()
        Me.chk28 = New System.Windows.Forms.CheckBox()
        Me.chk19 = New System.Windows.Forms.CheckBox()
        Me.numRun = New System.Windows.Forms.NumericUpDown()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.txtNewReturnNumber = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.txtNewKickNumber = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtNewResultNumber = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtChangeTime = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtChangeQuarter = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtChangeDown = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtChangeYL = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbBtnExit = New System.Windows.Forms.ToolStripButton()
        Me.tblScoreboard = New System.Windows.Forms.TableLayoutPanel()
        Me.lblHTimeouts = New System.Windows.Forms.Label()
        Me.lblVTimeouts = New System.Windows.Forms.Label()
        Me.lblHTotalScore = New System.Windows.Forms.Label()
        Me.lblYardLine = New System.Windows.Forms.Label()
        Me.lblDown = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblToGo = New System.Windows.Forms.Label()
        Me.lblHQ4Score = New System.Windows.Forms.Label()
        Me.picTimeRunning = New System.Windows.Forms.PictureBox()
        Me.lblSpeedSetting = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblHQ3Score = New System.Windows.Forms.Label()
        Me.lblVPosIndicator = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblHPosIndicator = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblHQ1Score = New System.Windows.Forms.Label()
        Me.lblVisitor = New System.Windows.Forms.Label()
        Me.lblHome = New System.Windows.Forms.Label()
        Me.lblVTotalScore = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVQ5Score = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblVQ4Score = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblVQ3Score = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblVQ2Score = New System.Windows.Forms.Label()
        Me.lblOT = New System.Windows.Forms.Label()
        Me.lblVQ1Score = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblHQ2Score = New System.Windows.Forms.Label()
        Me.lblHQ5Score = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblYardsGained = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDefenseMatch = New System.Windows.Forms.Label()
        Me.lblDefRating = New System.Windows.Forms.Label()
        Me.lblOStar = New System.Windows.Forms.Label()
        Me.lblDStar = New System.Windows.Forms.Label()
        Me.lblOffRating = New System.Windows.Forms.Label()
        Me.lblOffenseMatch = New System.Windows.Forms.Label()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbld20 = New System.Windows.Forms.Label()
        Me.lblResultNumber = New System.Windows.Forms.Label()
        Me.lbld10 = New System.Windows.Forms.Label()
        Me.lbld6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.grpYesNo.SuspendLayout()
        Me.pnlProgrammer.SuspendLayout()
        CType(Me.numPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tblScoreboard.SuspendLayout()
        CType(Me.picTimeRunning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVPosIndicator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHPosIndicator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuStats, Me.mnuViewInjuries})
        Me.MenuItem2.Text = "&Stats"
        '
        'mnuStats
        '
        Me.mnuStats.Index = 0
        Me.mnuStats.Text = "&View Stats"
        '
        'mnuViewInjuries
        '
        Me.mnuViewInjuries.Index = 1
        Me.mnuViewInjuries.Text = "View &Injury Totals"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDisplayProgrammerPanel})
        Me.MenuItem3.Text = "Programmer"
        Me.MenuItem3.Visible = False
        '
        'mnuDisplayProgrammerPanel
        '
        Me.mnuDisplayProgrammerPanel.Index = 0
        Me.mnuDisplayProgrammerPanel.Text = "Display Panel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnStart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnStart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Location = New System.Drawing.Point(3, 3)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(76, 30)
        Me.btnStart.TabIndex = 28
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = False
        Me.btnStart.Visible = False
        '
        'lblAction
        '
        Me.lblAction.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(3, 38)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(76, 38)
        Me.lblAction.TabIndex = 150
        Me.lblAction.Text = "Action"
        '
        'lblID
        '
        Me.lblID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(3, 0)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(76, 38)
        Me.lblID.TabIndex = 149
        Me.lblID.Text = "ID"
        '
        'grpYesNo
        '
        Me.grpYesNo.Controls.Add(Me.rdoYesNo3)
        Me.grpYesNo.Controls.Add(Me.rdoNo)
        Me.grpYesNo.Controls.Add(Me.rdoYes)
        Me.grpYesNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYesNo.ForeColor = System.Drawing.Color.Gold
        Me.grpYesNo.Location = New System.Drawing.Point(628, 163)
        Me.grpYesNo.Name = "grpYesNo"
        Me.grpYesNo.Size = New System.Drawing.Size(192, 104)
        Me.grpYesNo.TabIndex = 151
        Me.grpYesNo.TabStop = False
        Me.grpYesNo.Text = "Accept Penalty?"
        Me.grpYesNo.Visible = False
        '
        'rdoYesNo3
        '
        Me.rdoYesNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoYesNo3.ForeColor = System.Drawing.Color.White
        Me.rdoYesNo3.Location = New System.Drawing.Point(16, 80)
        Me.rdoYesNo3.Name = "rdoYesNo3"
        Me.rdoYesNo3.Size = New System.Drawing.Size(136, 16)
        Me.rdoYesNo3.TabIndex = 2
        Me.rdoYesNo3.Text = "YesNo3"
        '
        'rdoNo
        '
        Me.rdoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoNo.ForeColor = System.Drawing.Color.White
        Me.rdoNo.Location = New System.Drawing.Point(16, 56)
        Me.rdoNo.Name = "rdoNo"
        Me.rdoNo.Size = New System.Drawing.Size(136, 16)
        Me.rdoNo.TabIndex = 1
        Me.rdoNo.Text = "No"
        '
        'rdoYes
        '
        Me.rdoYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoYes.ForeColor = System.Drawing.Color.White
        Me.rdoYes.Location = New System.Drawing.Point(16, 32)
        Me.rdoYes.Name = "rdoYes"
        Me.rdoYes.Size = New System.Drawing.Size(136, 16)
        Me.rdoYes.TabIndex = 0
        Me.rdoYes.Text = "Yes"
        '
        'lblDefAction
        '
        Me.lblDefAction.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDefAction.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblDefAction, 3)
        Me.lblDefAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefAction.ForeColor = System.Drawing.Color.Chartreuse
        Me.lblDefAction.Location = New System.Drawing.Point(174, 122)
        Me.lblDefAction.Name = "lblDefAction"
        Me.lblDefAction.Size = New System.Drawing.Size(507, 31)
        Me.lblDefAction.TabIndex = 154
        Me.lblDefAction.Text = "Defense"
        Me.lblDefAction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.ForeColor = System.Drawing.Color.Navy
        Me.lblResult.Location = New System.Drawing.Point(3, 156)
        Me.lblResult.Multiline = True
        Me.lblResult.Name = "lblResult"
        Me.TableLayoutPanel1.SetRowSpan(Me.lblResult, 3)
        Me.lblResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblResult.Size = New System.Drawing.Size(165, 360)
        Me.lblResult.TabIndex = 155
        '
        'pb1
        '
        Me.pb1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pb1.ForeColor = System.Drawing.Color.Gold
        Me.pb1.Location = New System.Drawing.Point(36, 3)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(128, 17)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 156
        '
        'pb2
        '
        Me.pb2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pb2.ForeColor = System.Drawing.Color.Gold
        Me.pb2.Location = New System.Drawing.Point(36, 26)
        Me.pb2.Name = "pb2"
        Me.pb2.Size = New System.Drawing.Size(128, 17)
        Me.pb2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb2.TabIndex = 157
        '
        'pb3
        '
        Me.pb3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pb3.ForeColor = System.Drawing.Color.Gold
        Me.pb3.Location = New System.Drawing.Point(36, 49)
        Me.pb3.Name = "pb3"
        Me.pb3.Size = New System.Drawing.Size(128, 17)
        Me.pb3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb3.TabIndex = 158
        '
        'pb4
        '
        Me.pb4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pb4.ForeColor = System.Drawing.Color.Gold
        Me.pb4.Location = New System.Drawing.Point(36, 72)
        Me.pb4.Name = "pb4"
        Me.pb4.Size = New System.Drawing.Size(128, 17)
        Me.pb4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb4.TabIndex = 159
        '
        'pb5
        '
        Me.pb5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pb5.ForeColor = System.Drawing.Color.Gold
        Me.pb5.Location = New System.Drawing.Point(36, 95)
        Me.pb5.Name = "pb5"
        Me.pb5.Size = New System.Drawing.Size(128, 18)
        Me.pb5.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb5.TabIndex = 160
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 23)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "Q1"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(0, 23)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 23)
        Me.Label13.TabIndex = 162
        Me.Label13.Text = "Q2"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(0, 46)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 23)
        Me.Label14.TabIndex = 163
        Me.Label14.Text = "Q3"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(0, 69)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 23)
        Me.Label15.TabIndex = 164
        Me.Label15.Text = "Q4"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(0, 92)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 24)
        Me.Label16.TabIndex = 165
        Me.Label16.Text = "OT"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(192, 384)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(32, 20)
        Me.TextBox3.TabIndex = 166
        Me.TextBox3.Text = "TextBox1"
        Me.TextBox3.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(628, 272)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(184, 16)
        Me.ProgressBar1.TabIndex = 167
        Me.ProgressBar1.Visible = False
        '
        'txtTimer
        '
        Me.txtTimer.Location = New System.Drawing.Point(552, 328)
        Me.txtTimer.Name = "txtTimer"
        Me.txtTimer.Size = New System.Drawing.Size(72, 20)
        Me.txtTimer.TabIndex = 168
        Me.txtTimer.Text = "0"
        Me.txtTimer.Visible = False
        '
        'lblGameNumber
        '
        Me.lblGameNumber.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGameNumber.AutoSize = True
        Me.lblGameNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGameNumber.ForeColor = System.Drawing.Color.Chartreuse
        Me.lblGameNumber.Location = New System.Drawing.Point(687, 122)
        Me.lblGameNumber.Name = "lblGameNumber"
        Me.lblGameNumber.Size = New System.Drawing.Size(165, 31)
        Me.lblGameNumber.TabIndex = 169
        '
        'btnQuarter
        '
        Me.btnQuarter.BackColor = System.Drawing.SystemColors.Control
        Me.btnQuarter.Location = New System.Drawing.Point(1000, 256)
        Me.btnQuarter.Name = "btnQuarter"
        Me.btnQuarter.Size = New System.Drawing.Size(8, 8)
        Me.btnQuarter.TabIndex = 170
        Me.btnQuarter.Text = "Quarter"
        Me.btnQuarter.UseVisualStyleBackColor = False
        Me.btnQuarter.Visible = False
        '
        'lblWeather
        '
        Me.lblWeather.BackColor = System.Drawing.Color.Transparent
        Me.lblWeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeather.ForeColor = System.Drawing.Color.Yellow
        Me.lblWeather.Location = New System.Drawing.Point(936, 48)
        Me.lblWeather.Name = "lblWeather"
        Me.lblWeather.Size = New System.Drawing.Size(88, 80)
        Me.lblWeather.TabIndex = 171
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(85, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 30)
        Me.btnCancel.TabIndex = 172
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        Me.btnCancel.Visible = False
        '
        'pnlProgrammer
        '
        Me.pnlProgrammer.BackColor = System.Drawing.Color.Chartreuse
        Me.pnlProgrammer.Controls.Add(Me.txtTrack)
        Me.pnlProgrammer.Controls.Add(Me.numPass)
        Me.pnlProgrammer.Controls.Add(Me.chk28)
        Me.pnlProgrammer.Controls.Add(Me.chk19)
        Me.pnlProgrammer.Controls.Add(Me.numRun)
        Me.pnlProgrammer.Controls.Add(Me.Button8)
        Me.pnlProgrammer.Controls.Add(Me.txtNewReturnNumber)
        Me.pnlProgrammer.Controls.Add(Me.Button7)
        Me.pnlProgrammer.Controls.Add(Me.txtNewKickNumber)
        Me.pnlProgrammer.Controls.Add(Me.Button6)
        Me.pnlProgrammer.Controls.Add(Me.TextBox5)
        Me.pnlProgrammer.Controls.Add(Me.Button5)
        Me.pnlProgrammer.Controls.Add(Me.txtNewResultNumber)
        Me.pnlProgrammer.Controls.Add(Me.Button4)
        Me.pnlProgrammer.Controls.Add(Me.txtChangeTime)
        Me.pnlProgrammer.Controls.Add(Me.Button3)
        Me.pnlProgrammer.Controls.Add(Me.txtChangeQuarter)
        Me.pnlProgrammer.Controls.Add(Me.Button2)
        Me.pnlProgrammer.Controls.Add(Me.txtChangeDown)
        Me.pnlProgrammer.Controls.Add(Me.Button1)
        Me.pnlProgrammer.Controls.Add(Me.txtChangeYL)
        Me.pnlProgrammer.Controls.Add(Me.Label17)
        Me.pnlProgrammer.Controls.Add(Me.Label18)
        Me.pnlProgrammer.Location = New System.Drawing.Point(382, 318)
        Me.pnlProgrammer.Name = "pnlProgrammer"
        Me.pnlProgrammer.Size = New System.Drawing.Size(347, 88)
        Me.pnlProgrammer.TabIndex = 173
        Me.pnlProgrammer.Visible = False
        '
        'txtTrack
        '
        Me.txtTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrack.Location = New System.Drawing.Point(8, 64)
        Me.txtTrack.Name = "txtTrack"
        Me.txtTrack.Size = New System.Drawing.Size(184, 18)
        Me.txtTrack.TabIndex = 18
        '
        'numPass
        '
        Me.numPass.Location = New System.Drawing.Point(300, 41)
        Me.numPass.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numPass.Name = "numPass"
        Me.numPass.Size = New System.Drawing.Size(33, 20)
        Me.numPass.TabIndex = 177
        '
        'chk28
        '
        Me.chk28.ForeColor = System.Drawing.Color.Black
        Me.chk28.Location = New System.Drawing.Point(232, 64)
        Me.chk28.Name = "chk28"
        Me.chk28.Size = New System.Drawing.Size(32, 24)
        Me.chk28.TabIndex = 17
        Me.chk28.Text = "28"
        '
        'chk19
        '
        Me.chk19.ForeColor = System.Drawing.Color.Black
        Me.chk19.Location = New System.Drawing.Point(200, 64)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(32, 24)
        Me.chk19.TabIndex = 16
        Me.chk19.Text = "19"
        '
        'numRun
        '
        Me.numRun.Location = New System.Drawing.Point(300, 11)
        Me.numRun.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numRun.Name = "numRun"
        Me.numRun.Size = New System.Drawing.Size(33, 20)
        Me.numRun.TabIndex = 175
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Silver
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(224, 40)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(32, 23)
        Me.Button8.TabIndex = 15
        Me.Button8.Text = "Ret"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'txtNewReturnNumber
        '
        Me.txtNewReturnNumber.Location = New System.Drawing.Point(200, 40)
        Me.txtNewReturnNumber.Name = "txtNewReturnNumber"
        Me.txtNewReturnNumber.Size = New System.Drawing.Size(24, 20)
        Me.txtNewReturnNumber.TabIndex = 14
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Silver
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(224, 8)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(32, 23)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "KK"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'txtNewKickNumber
        '
        Me.txtNewKickNumber.Location = New System.Drawing.Point(200, 8)
        Me.txtNewKickNumber.Name = "txtNewKickNumber"
        Me.txtNewKickNumber.Size = New System.Drawing.Size(24, 20)
        Me.txtNewKickNumber.TabIndex = 12
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Silver
        Me.Button6.Enabled = False
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(160, 40)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 23)
        Me.Button6.TabIndex = 11
        Me.Button6.Text = "YL"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(136, 40)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(24, 20)
        Me.TextBox5.TabIndex = 10
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Silver
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(96, 39)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(32, 23)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "RN"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'txtNewResultNumber
        '
        Me.txtNewResultNumber.Location = New System.Drawing.Point(72, 39)
        Me.txtNewResultNumber.Name = "txtNewResultNumber"
        Me.txtNewResultNumber.Size = New System.Drawing.Size(24, 20)
        Me.txtNewResultNumber.TabIndex = 8
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Silver
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(32, 39)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "TM"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'txtChangeTime
        '
        Me.txtChangeTime.Location = New System.Drawing.Point(8, 39)
        Me.txtChangeTime.Name = "txtChangeTime"
        Me.txtChangeTime.Size = New System.Drawing.Size(24, 20)
        Me.txtChangeTime.TabIndex = 6
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Silver
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(160, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Q"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'txtChangeQuarter
        '
        Me.txtChangeQuarter.Location = New System.Drawing.Point(136, 8)
        Me.txtChangeQuarter.Name = "txtChangeQuarter"
        Me.txtChangeQuarter.Size = New System.Drawing.Size(24, 20)
        Me.txtChangeQuarter.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Silver
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(96, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "DN"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'txtChangeDown
        '
        Me.txtChangeDown.Location = New System.Drawing.Point(72, 8)
        Me.txtChangeDown.Name = "txtChangeDown"
        Me.txtChangeDown.Size = New System.Drawing.Size(24, 20)
        Me.txtChangeDown.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Silver
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(32, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "YL"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtChangeYL
        '
        Me.txtChangeYL.Location = New System.Drawing.Point(8, 8)
        Me.txtChangeYL.Name = "txtChangeYL"
        Me.txtChangeYL.Size = New System.Drawing.Size(24, 20)
        Me.txtChangeYL.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(274, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 176
        Me.Label17.Text = "Run:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(271, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 13)
        Me.Label18.TabIndex = 178
        Me.Label18.Text = "Pass:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 25)
        Me.ToolStrip1.TabIndex = 174
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbBtnExit
        '
        Me.tbBtnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnExit.Image = CType(resources.GetObject("tbBtnExit.Image"), System.Drawing.Image)
        Me.tbBtnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnExit.Name = "tbBtnExit"
        Me.tbBtnExit.Size = New System.Drawing.Size(23, 22)
        Me.tbBtnExit.Text = "Exit"
        '
        'tblScoreboard
        '
        Me.tblScoreboard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblScoreboard.BackColor = System.Drawing.Color.Black
        Me.tblScoreboard.ColumnCount = 19
        Me.TableLayoutPanel1.SetColumnSpan(Me.tblScoreboard, 4)
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.032094!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.974176!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.48282!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.51987!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.6113!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.741411!))
        Me.tblScoreboard.Controls.Add(Me.lblHTimeouts, 10, 2)
        Me.tblScoreboard.Controls.Add(Me.lblVTimeouts, 10, 1)
        Me.tblScoreboard.Controls.Add(Me.lblHTotalScore, 9, 2)
        Me.tblScoreboard.Controls.Add(Me.lblYardLine, 11, 1)
        Me.tblScoreboard.Controls.Add(Me.lblDown, 12, 1)
        Me.tblScoreboard.Controls.Add(Me.lblTime, 14, 1)
        Me.tblScoreboard.Controls.Add(Me.lblToGo, 13, 1)
        Me.tblScoreboard.Controls.Add(Me.lblHQ4Score, 7, 2)
        Me.tblScoreboard.Controls.Add(Me.picTimeRunning, 15, 0)
        Me.tblScoreboard.Controls.Add(Me.lblSpeedSetting, 16, 0)
        Me.tblScoreboard.Controls.Add(Me.Label12, 14, 0)
        Me.tblScoreboard.Controls.Add(Me.lblHQ3Score, 6, 2)
        Me.tblScoreboard.Controls.Add(Me.lblVPosIndicator, 0, 1)
        Me.tblScoreboard.Controls.Add(Me.Label11, 13, 0)
        Me.tblScoreboard.Controls.Add(Me.lblHPosIndicator, 0, 2)
        Me.tblScoreboard.Controls.Add(Me.Label10, 12, 0)
        Me.tblScoreboard.Controls.Add(Me.lblHQ1Score, 4, 2)
        Me.tblScoreboard.Controls.Add(Me.lblVisitor, 1, 1)
        Me.tblScoreboard.Controls.Add(Me.lblHome, 1, 2)
        Me.tblScoreboard.Controls.Add(Me.lblVTotalScore, 9, 1)
        Me.tblScoreboard.Controls.Add(Me.Label1, 4, 0)
        Me.tblScoreboard.Controls.Add(Me.lblVQ5Score, 8, 1)
        Me.tblScoreboard.Controls.Add(Me.Label2, 5, 0)
        Me.tblScoreboard.Controls.Add(Me.lblVQ4Score, 7, 1)
        Me.tblScoreboard.Controls.Add(Me.Label3, 6, 0)
        Me.tblScoreboard.Controls.Add(Me.lblVQ3Score, 6, 1)
        Me.tblScoreboard.Controls.Add(Me.Label4, 7, 0)
        Me.tblScoreboard.Controls.Add(Me.lblVQ2Score, 5, 1)
        Me.tblScoreboard.Controls.Add(Me.lblOT, 8, 0)
        Me.tblScoreboard.Controls.Add(Me.lblVQ1Score, 4, 1)
        Me.tblScoreboard.Controls.Add(Me.Label7, 9, 0)
        Me.tblScoreboard.Controls.Add(Me.Label8, 10, 0)
        Me.tblScoreboard.Controls.Add(Me.lblHQ2Score, 5, 2)
        Me.tblScoreboard.Controls.Add(Me.lblHQ5Score, 8, 2)
        Me.tblScoreboard.Controls.Add(Me.Label9, 11, 0)
        Me.tblScoreboard.Controls.Add(Me.lblYardsGained, 17, 1)
        Me.tblScoreboard.Controls.Add(Me.TableLayoutPanel2, 11, 3)
        Me.tblScoreboard.Controls.Add(Me.TableLayoutPanel13, 0, 0)
        Me.tblScoreboard.Location = New System.Drawing.Point(174, 3)
        Me.tblScoreboard.Name = "tblScoreboard"
        Me.tblScoreboard.RowCount = 4
        Me.tblScoreboard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tblScoreboard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblScoreboard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblScoreboard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblScoreboard.Size = New System.Drawing.Size(678, 116)
        Me.tblScoreboard.TabIndex = 202
        '
        'lblHTimeouts
        '
        Me.lblHTimeouts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHTimeouts.BackColor = System.Drawing.Color.Transparent
        Me.lblHTimeouts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHTimeouts.ForeColor = System.Drawing.Color.White
        Me.lblHTimeouts.Location = New System.Drawing.Point(326, 63)
        Me.lblHTimeouts.Name = "lblHTimeouts"
        Me.lblHTimeouts.Size = New System.Drawing.Size(26, 29)
        Me.lblHTimeouts.TabIndex = 32
        Me.lblHTimeouts.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVTimeouts
        '
        Me.lblVTimeouts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVTimeouts.BackColor = System.Drawing.Color.Transparent
        Me.lblVTimeouts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVTimeouts.ForeColor = System.Drawing.Color.White
        Me.lblVTimeouts.Location = New System.Drawing.Point(326, 34)
        Me.lblVTimeouts.Name = "lblVTimeouts"
        Me.lblVTimeouts.Size = New System.Drawing.Size(26, 29)
        Me.lblVTimeouts.TabIndex = 21
        Me.lblVTimeouts.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHTotalScore
        '
        Me.lblHTotalScore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHTotalScore.BackColor = System.Drawing.Color.Transparent
        Me.lblHTotalScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHTotalScore.ForeColor = System.Drawing.Color.White
        Me.lblHTotalScore.Location = New System.Drawing.Point(286, 63)
        Me.lblHTotalScore.Name = "lblHTotalScore"
        Me.lblHTotalScore.Size = New System.Drawing.Size(34, 29)
        Me.lblHTotalScore.TabIndex = 31
        Me.lblHTotalScore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblYardLine
        '
        Me.lblYardLine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblYardLine.BackColor = System.Drawing.Color.Transparent
        Me.lblYardLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYardLine.ForeColor = System.Drawing.Color.White
        Me.lblYardLine.Location = New System.Drawing.Point(358, 34)
        Me.lblYardLine.Name = "lblYardLine"
        Me.tblScoreboard.SetRowSpan(Me.lblYardLine, 2)
        Me.lblYardLine.Size = New System.Drawing.Size(58, 58)
        Me.lblYardLine.TabIndex = 22
        Me.lblYardLine.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDown
        '
        Me.lblDown.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown.BackColor = System.Drawing.Color.Transparent
        Me.lblDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDown.ForeColor = System.Drawing.Color.White
        Me.lblDown.Location = New System.Drawing.Point(422, 34)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(26, 29)
        Me.lblDown.TabIndex = 23
        Me.lblDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.Location = New System.Drawing.Point(486, 34)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(65, 29)
        Me.lblTime.TabIndex = 25
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblToGo
        '
        Me.lblToGo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToGo.BackColor = System.Drawing.Color.Transparent
        Me.lblToGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToGo.ForeColor = System.Drawing.Color.White
        Me.lblToGo.Location = New System.Drawing.Point(454, 34)
        Me.lblToGo.Name = "lblToGo"
        Me.lblToGo.Size = New System.Drawing.Size(26, 29)
        Me.lblToGo.TabIndex = 24
        Me.lblToGo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHQ4Score
        '
        Me.lblHQ4Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHQ4Score.BackColor = System.Drawing.Color.Transparent
        Me.lblHQ4Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHQ4Score.ForeColor = System.Drawing.Color.White
        Me.lblHQ4Score.Location = New System.Drawing.Point(222, 63)
        Me.lblHQ4Score.Name = "lblHQ4Score"
        Me.lblHQ4Score.Size = New System.Drawing.Size(26, 29)
        Me.lblHQ4Score.TabIndex = 29
        Me.lblHQ4Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picTimeRunning
        '
        Me.picTimeRunning.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTimeRunning.Image = CType(resources.GetObject("picTimeRunning.Image"), System.Drawing.Image)
        Me.picTimeRunning.Location = New System.Drawing.Point(554, 0)
        Me.picTimeRunning.Margin = New System.Windows.Forms.Padding(0)
        Me.picTimeRunning.Name = "picTimeRunning"
        Me.picTimeRunning.Size = New System.Drawing.Size(24, 34)
        Me.picTimeRunning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTimeRunning.TabIndex = 43
        Me.picTimeRunning.TabStop = False
        Me.picTimeRunning.Visible = False
        '
        'lblSpeedSetting
        '
        Me.lblSpeedSetting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpeedSetting.AutoSize = True
        Me.tblScoreboard.SetColumnSpan(Me.lblSpeedSetting, 3)
        Me.lblSpeedSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeedSetting.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lblSpeedSetting.Location = New System.Drawing.Point(581, 0)
        Me.lblSpeedSetting.Name = "lblSpeedSetting"
        Me.lblSpeedSetting.Size = New System.Drawing.Size(94, 34)
        Me.lblSpeedSetting.TabIndex = 40
        Me.lblSpeedSetting.Text = "Normal"
        Me.lblSpeedSetting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(486, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 34)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Time"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHQ3Score
        '
        Me.lblHQ3Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHQ3Score.BackColor = System.Drawing.Color.Transparent
        Me.lblHQ3Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHQ3Score.ForeColor = System.Drawing.Color.White
        Me.lblHQ3Score.Location = New System.Drawing.Point(190, 63)
        Me.lblHQ3Score.Name = "lblHQ3Score"
        Me.lblHQ3Score.Size = New System.Drawing.Size(26, 29)
        Me.lblHQ3Score.TabIndex = 28
        Me.lblHQ3Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVPosIndicator
        '
        Me.lblVPosIndicator.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVPosIndicator.Image = CType(resources.GetObject("lblVPosIndicator.Image"), System.Drawing.Image)
        Me.lblVPosIndicator.Location = New System.Drawing.Point(0, 34)
        Me.lblVPosIndicator.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVPosIndicator.Name = "lblVPosIndicator"
        Me.lblVPosIndicator.Size = New System.Drawing.Size(27, 29)
        Me.lblVPosIndicator.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblVPosIndicator.TabIndex = 0
        Me.lblVPosIndicator.TabStop = False
        Me.lblVPosIndicator.Visible = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(454, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 34)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "TG"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHPosIndicator
        '
        Me.lblHPosIndicator.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHPosIndicator.Image = CType(resources.GetObject("lblHPosIndicator.Image"), System.Drawing.Image)
        Me.lblHPosIndicator.Location = New System.Drawing.Point(0, 63)
        Me.lblHPosIndicator.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHPosIndicator.Name = "lblHPosIndicator"
        Me.lblHPosIndicator.Size = New System.Drawing.Size(27, 29)
        Me.lblHPosIndicator.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblHPosIndicator.TabIndex = 1
        Me.lblHPosIndicator.TabStop = False
        Me.lblHPosIndicator.Visible = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(422, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 34)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "DN"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHQ1Score
        '
        Me.lblHQ1Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHQ1Score.BackColor = System.Drawing.Color.Transparent
        Me.lblHQ1Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHQ1Score.ForeColor = System.Drawing.Color.White
        Me.lblHQ1Score.Location = New System.Drawing.Point(126, 63)
        Me.lblHQ1Score.Name = "lblHQ1Score"
        Me.lblHQ1Score.Size = New System.Drawing.Size(26, 29)
        Me.lblHQ1Score.TabIndex = 26
        Me.lblHQ1Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVisitor
        '
        Me.lblVisitor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVisitor.BackColor = System.Drawing.Color.Black
        Me.tblScoreboard.SetColumnSpan(Me.lblVisitor, 3)
        Me.lblVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisitor.Location = New System.Drawing.Point(30, 34)
        Me.lblVisitor.Name = "lblVisitor"
        Me.lblVisitor.Size = New System.Drawing.Size(90, 29)
        Me.lblVisitor.TabIndex = 2
        Me.lblVisitor.Text = "Label1"
        Me.lblVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHome
        '
        Me.lblHome.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHome.BackColor = System.Drawing.Color.Black
        Me.tblScoreboard.SetColumnSpan(Me.lblHome, 3)
        Me.lblHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.Location = New System.Drawing.Point(30, 63)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(90, 29)
        Me.lblHome.TabIndex = 3
        Me.lblHome.Text = "Label1"
        Me.lblHome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVTotalScore
        '
        Me.lblVTotalScore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVTotalScore.BackColor = System.Drawing.Color.Transparent
        Me.lblVTotalScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVTotalScore.ForeColor = System.Drawing.Color.White
        Me.lblVTotalScore.Location = New System.Drawing.Point(286, 34)
        Me.lblVTotalScore.Name = "lblVTotalScore"
        Me.lblVTotalScore.Size = New System.Drawing.Size(34, 29)
        Me.lblVTotalScore.TabIndex = 20
        Me.lblVTotalScore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(126, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 34)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVQ5Score
        '
        Me.lblVQ5Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVQ5Score.BackColor = System.Drawing.Color.Transparent
        Me.lblVQ5Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVQ5Score.ForeColor = System.Drawing.Color.White
        Me.lblVQ5Score.Location = New System.Drawing.Point(254, 34)
        Me.lblVQ5Score.Name = "lblVQ5Score"
        Me.lblVQ5Score.Size = New System.Drawing.Size(26, 29)
        Me.lblVQ5Score.TabIndex = 19
        Me.lblVQ5Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(158, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 34)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVQ4Score
        '
        Me.lblVQ4Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVQ4Score.BackColor = System.Drawing.Color.Transparent
        Me.lblVQ4Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVQ4Score.ForeColor = System.Drawing.Color.White
        Me.lblVQ4Score.Location = New System.Drawing.Point(222, 34)
        Me.lblVQ4Score.Name = "lblVQ4Score"
        Me.lblVQ4Score.Size = New System.Drawing.Size(26, 29)
        Me.lblVQ4Score.TabIndex = 18
        Me.lblVQ4Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(190, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 34)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVQ3Score
        '
        Me.lblVQ3Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVQ3Score.BackColor = System.Drawing.Color.Transparent
        Me.lblVQ3Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVQ3Score.ForeColor = System.Drawing.Color.White
        Me.lblVQ3Score.Location = New System.Drawing.Point(190, 34)
        Me.lblVQ3Score.Name = "lblVQ3Score"
        Me.lblVQ3Score.Size = New System.Drawing.Size(26, 29)
        Me.lblVQ3Score.TabIndex = 17
        Me.lblVQ3Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(222, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 34)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVQ2Score
        '
        Me.lblVQ2Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVQ2Score.BackColor = System.Drawing.Color.Transparent
        Me.lblVQ2Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVQ2Score.ForeColor = System.Drawing.Color.White
        Me.lblVQ2Score.Location = New System.Drawing.Point(158, 34)
        Me.lblVQ2Score.Name = "lblVQ2Score"
        Me.lblVQ2Score.Size = New System.Drawing.Size(26, 29)
        Me.lblVQ2Score.TabIndex = 16
        Me.lblVQ2Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOT
        '
        Me.lblOT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOT.ForeColor = System.Drawing.Color.White
        Me.lblOT.Location = New System.Drawing.Point(254, 0)
        Me.lblOT.Name = "lblOT"
        Me.lblOT.Size = New System.Drawing.Size(26, 34)
        Me.lblOT.TabIndex = 8
        Me.lblOT.Text = "OT"
        Me.lblOT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVQ1Score
        '
        Me.lblVQ1Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVQ1Score.BackColor = System.Drawing.Color.Transparent
        Me.lblVQ1Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVQ1Score.ForeColor = System.Drawing.Color.White
        Me.lblVQ1Score.Location = New System.Drawing.Point(126, 34)
        Me.lblVQ1Score.Name = "lblVQ1Score"
        Me.lblVQ1Score.Size = New System.Drawing.Size(26, 29)
        Me.lblVQ1Score.TabIndex = 15
        Me.lblVQ1Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(286, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 34)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "TOT"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(326, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 34)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "TO"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHQ2Score
        '
        Me.lblHQ2Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHQ2Score.BackColor = System.Drawing.Color.Transparent
        Me.lblHQ2Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHQ2Score.ForeColor = System.Drawing.Color.White
        Me.lblHQ2Score.Location = New System.Drawing.Point(158, 63)
        Me.lblHQ2Score.Name = "lblHQ2Score"
        Me.lblHQ2Score.Size = New System.Drawing.Size(26, 29)
        Me.lblHQ2Score.TabIndex = 27
        Me.lblHQ2Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHQ5Score
        '
        Me.lblHQ5Score.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHQ5Score.BackColor = System.Drawing.Color.Transparent
        Me.lblHQ5Score.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHQ5Score.ForeColor = System.Drawing.Color.White
        Me.lblHQ5Score.Location = New System.Drawing.Point(254, 63)
        Me.lblHQ5Score.Name = "lblHQ5Score"
        Me.lblHQ5Score.Size = New System.Drawing.Size(26, 29)
        Me.lblHQ5Score.TabIndex = 30
        Me.lblHQ5Score.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(358, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 34)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "YL"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblYardsGained
        '
        Me.lblYardsGained.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblYardsGained.BackColor = System.Drawing.Color.Transparent
        Me.tblScoreboard.SetColumnSpan(Me.lblYardsGained, 2)
        Me.lblYardsGained.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYardsGained.ForeColor = System.Drawing.Color.White
        Me.lblYardsGained.Location = New System.Drawing.Point(613, 34)
        Me.lblYardsGained.Name = "lblYardsGained"
        Me.lblYardsGained.Size = New System.Drawing.Size(62, 29)
        Me.lblYardsGained.TabIndex = 41
        Me.lblYardsGained.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.tblScoreboard.SetColumnSpan(Me.TableLayoutPanel2, 8)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblDefenseMatch, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDefRating, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblOStar, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDStar, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblOffRating, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblOffenseMatch, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(358, 95)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(317, 18)
        Me.TableLayoutPanel2.TabIndex = 202
        '
        'lblDefenseMatch
        '
        Me.lblDefenseMatch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDefenseMatch.BackColor = System.Drawing.Color.Transparent
        Me.lblDefenseMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefenseMatch.ForeColor = System.Drawing.Color.White
        Me.lblDefenseMatch.Location = New System.Drawing.Point(205, 0)
        Me.lblDefenseMatch.Name = "lblDefenseMatch"
        Me.lblDefenseMatch.Size = New System.Drawing.Size(109, 18)
        Me.lblDefenseMatch.TabIndex = 34
        '
        'lblDefRating
        '
        Me.lblDefRating.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDefRating.BackColor = System.Drawing.Color.Transparent
        Me.lblDefRating.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefRating.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblDefRating.Location = New System.Drawing.Point(174, 0)
        Me.lblDefRating.Name = "lblDefRating"
        Me.lblDefRating.Size = New System.Drawing.Size(25, 18)
        Me.lblDefRating.TabIndex = 45
        Me.lblDefRating.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOStar
        '
        Me.lblOStar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOStar.BackColor = System.Drawing.Color.Transparent
        Me.lblOStar.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOStar.ForeColor = System.Drawing.Color.Gold
        Me.lblOStar.Location = New System.Drawing.Point(3, 0)
        Me.lblOStar.Name = "lblOStar"
        Me.lblOStar.Size = New System.Drawing.Size(9, 18)
        Me.lblOStar.TabIndex = 38
        Me.lblOStar.Text = "*"
        Me.lblOStar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDStar
        '
        Me.lblDStar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDStar.BackColor = System.Drawing.Color.Transparent
        Me.lblDStar.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDStar.ForeColor = System.Drawing.Color.Gold
        Me.lblDStar.Location = New System.Drawing.Point(159, 0)
        Me.lblDStar.Name = "lblDStar"
        Me.lblDStar.Size = New System.Drawing.Size(9, 18)
        Me.lblDStar.TabIndex = 39
        Me.lblDStar.Text = "*"
        Me.lblDStar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOffRating
        '
        Me.lblOffRating.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOffRating.BackColor = System.Drawing.Color.Transparent
        Me.lblOffRating.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffRating.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblOffRating.Location = New System.Drawing.Point(18, 0)
        Me.lblOffRating.Name = "lblOffRating"
        Me.lblOffRating.Size = New System.Drawing.Size(25, 18)
        Me.lblOffRating.TabIndex = 44
        Me.lblOffRating.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOffenseMatch
        '
        Me.lblOffenseMatch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOffenseMatch.BackColor = System.Drawing.Color.Transparent
        Me.lblOffenseMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffenseMatch.ForeColor = System.Drawing.Color.White
        Me.lblOffenseMatch.Location = New System.Drawing.Point(49, 0)
        Me.lblOffenseMatch.Name = "lblOffenseMatch"
        Me.lblOffenseMatch.Size = New System.Drawing.Size(104, 18)
        Me.lblOffenseMatch.TabIndex = 33
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 5
        Me.tblScoreboard.SetColumnSpan(Me.TableLayoutPanel13, 4)
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.75248!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.83168!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.83168!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.83168!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.75248!))
        Me.TableLayoutPanel13.Controls.Add(Me.lbld20, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.lblResultNumber, 4, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.lbld10, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.lbld6, 2, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(123, 34)
        Me.TableLayoutPanel13.TabIndex = 204
        '
        'lbld20
        '
        Me.lbld20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbld20.BackColor = System.Drawing.Color.ForestGreen
        Me.lbld20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbld20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbld20.ForeColor = System.Drawing.Color.White
        Me.lbld20.Location = New System.Drawing.Point(3, 0)
        Me.lbld20.Name = "lbld20"
        Me.lbld20.Size = New System.Drawing.Size(24, 34)
        Me.lbld20.TabIndex = 35
        Me.lbld20.Text = "1"
        Me.lbld20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblResultNumber
        '
        Me.lblResultNumber.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResultNumber.BackColor = System.Drawing.Color.LightGray
        Me.lblResultNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResultNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultNumber.ForeColor = System.Drawing.Color.Red
        Me.lblResultNumber.Location = New System.Drawing.Point(93, 0)
        Me.lblResultNumber.Name = "lblResultNumber"
        Me.lblResultNumber.Size = New System.Drawing.Size(27, 34)
        Me.lblResultNumber.TabIndex = 42
        Me.lblResultNumber.Text = "1"
        Me.lblResultNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbld10
        '
        Me.lbld10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbld10.BackColor = System.Drawing.Color.White
        Me.lbld10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbld10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbld10.ForeColor = System.Drawing.Color.Black
        Me.lbld10.Location = New System.Drawing.Point(33, 0)
        Me.lbld10.Name = "lbld10"
        Me.lbld10.Size = New System.Drawing.Size(14, 34)
        Me.lbld10.TabIndex = 36
        Me.lbld10.Text = "1"
        Me.lbld10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbld6
        '
        Me.lbld6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbld6.BackColor = System.Drawing.Color.Red
        Me.lbld6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel13.SetColumnSpan(Me.lbld6, 2)
        Me.lbld6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbld6.ForeColor = System.Drawing.Color.White
        Me.lbld6.Location = New System.Drawing.Point(53, 0)
        Me.lbld6.Name = "lbld6"
        Me.lbld6.Size = New System.Drawing.Size(34, 34)
        Me.lbld6.TabIndex = 37
        Me.lbld6.Text = "1"
        Me.lbld6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tblScoreboard, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDefAction, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblResult, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGameNumber, 4, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.82176!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.761904!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.82176!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.82176!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.82176!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.82176!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.129305!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1028, 652)
        Me.TableLayoutPanel1.TabIndex = 203
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.btnStart, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(687, 522)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 31.2!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 68.8!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(165, 116)
        Me.TableLayoutPanel5.TabIndex = 204
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox1, 4)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(174, 156)
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel1.SetRowSpan(Me.PictureBox1, 3)
        Me.PictureBox1.Size = New System.Drawing.Size(678, 360)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 204
        Me.PictureBox1.TabStop = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.lblID, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblAction, 0, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(165, 116)
        Me.TableLayoutPanel3.TabIndex = 204
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.pb1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.pb5, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.pb4, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.pb3, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.pb2, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label13, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label15, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label16, 0, 4)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(858, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(167, 116)
        Me.TableLayoutPanel4.TabIndex = 204
        '
        'frmFBFast
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(1028, 677)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.pnlProgrammer)
        Me.Controls.Add(Me.lblWeather)
        Me.Controls.Add(Me.btnQuarter)
        Me.Controls.Add(Me.txtTimer)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.grpYesNo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmFBFast"
        Me.ShowInTaskbar = False
        Me.Text = "4th Street Fast Football"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grpYesNo.ResumeLayout(False)
        Me.pnlProgrammer.ResumeLayout(False)
        Me.pnlProgrammer.PerformLayout()
        CType(Me.numPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tblScoreboard.ResumeLayout(False)
        Me.tblScoreboard.PerformLayout()
        CType(Me.picTimeRunning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVPosIndicator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHPosIndicator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
