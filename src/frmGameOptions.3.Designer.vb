Partial Class frmGameOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoKO30 = New System.Windows.Forms.RadioButton()
        Me.rdoKO40 = New System.Windows.Forms.RadioButton()
        Me.rdoKO35 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdo2PtNo = New System.Windows.Forms.RadioButton()
        Me.rdo2PtYes = New System.Windows.Forms.RadioButton()
        Me.rdo2PtYesFrom2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoFGSpot = New System.Windows.Forms.RadioButton()
        Me.rdoFG20 = New System.Windows.Forms.RadioButton()
        Me.rdoFGLOS = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoGoalPostsBack = New System.Windows.Forms.RadioButton()
        Me.rdoGoalPostsGoalLine = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoPBPMinimal = New System.Windows.Forms.RadioButton()
        Me.rdoPBPNormal = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rdoOTContinuous = New System.Windows.Forms.RadioButton()
        Me.rdoOTNone = New System.Windows.Forms.RadioButton()
        Me.rdoOTOne = New System.Windows.Forms.RadioButton()
        Me.trkRunIndex = New System.Windows.Forms.TrackBar()
        Me.trkFGIndex = New System.Windows.Forms.TrackBar()
        Me.rdoPlayerSizeLg = New System.Windows.Forms.RadioButton()
        Me.rdoPlayerSizeSm = New System.Windows.Forms.RadioButton()
        Me.rdoPlayerSizeMd = New System.Windows.Forms.RadioButton()
        Me.rdoOT2013 = New System.Windows.Forms.RadioButton()
        Me.rdoOT2013Continuous = New System.Windows.Forms.RadioButton()
        Me.numTimePerPlayAdjuster = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoMonthJune = New System.Windows.Forms.RadioButton()
        Me.rdoMonthNov = New System.Windows.Forms.RadioButton()
        Me.rdoMonthDec = New System.Windows.Forms.RadioButton()
        Me.rdoMonthAug = New System.Windows.Forms.RadioButton()
        Me.rdoMonthSep = New System.Windows.Forms.RadioButton()
        Me.rdoMonthOct = New System.Windows.Forms.RadioButton()
        Me.rdoMonthJan = New System.Windows.Forms.RadioButton()
        Me.rdoMonthJuly = New System.Windows.Forms.RadioButton()
        Me.rdoMonthFeb = New System.Windows.Forms.RadioButton()
        Me.rdoMonthMar = New System.Windows.Forms.RadioButton()
        Me.rdoMonthApr = New System.Windows.Forms.RadioButton()
        Me.rdoMonthMay = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoFatigueOn = New System.Windows.Forms.RadioButton()
        Me.rdoFatigueOff = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoWeatherOn = New System.Windows.Forms.RadioButton()
        Me.rdoWeatherOff = New System.Windows.Forms.RadioButton()
        Me.grpVisitor = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoVCoachPre = New System.Windows.Forms.RadioButton()
        Me.rdoVCoachHuman = New System.Windows.Forms.RadioButton()
        Me.rdoVCoachExport = New System.Windows.Forms.RadioButton()
        Me.txtVCoach = New System.Windows.Forms.TextBox()
        Me.rdoVCoachTom = New System.Windows.Forms.RadioButton()
        Me.rdoVCoachBud = New System.Windows.Forms.RadioButton()
        Me.rdoVCoachJohn = New System.Windows.Forms.RadioButton()
        Me.rdoVCoachChuck = New System.Windows.Forms.RadioButton()
        Me.grpHome = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoHCoachTom = New System.Windows.Forms.RadioButton()
        Me.rdoHCoachPre = New System.Windows.Forms.RadioButton()
        Me.rdoHCoachHuman = New System.Windows.Forms.RadioButton()
        Me.rdoHCoachExport = New System.Windows.Forms.RadioButton()
        Me.txtHCoach = New System.Windows.Forms.TextBox()
        Me.rdoHCoachChuck = New System.Windows.Forms.RadioButton()
        Me.rdoHCoachBud = New System.Windows.Forms.RadioButton()
        Me.rdoHCoachJohn = New System.Windows.Forms.RadioButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cboIPAddress = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel34 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoVCoachBoth = New System.Windows.Forms.RadioButton()
        Me.rdoVCoachOff = New System.Windows.Forms.RadioButton()
        Me.rdoVCoachDef = New System.Windows.Forms.RadioButton()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoHCoachBoth = New System.Windows.Forms.RadioButton()
        Me.rdoHCoachOff = New System.Windows.Forms.RadioButton()
        Me.rdoHCoachDef = New System.Windows.Forms.RadioButton()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoDeferNot = New System.Windows.Forms.RadioButton()
        Me.rdoDeferAllow = New System.Windows.Forms.RadioButton()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel41 = New System.Windows.Forms.TableLayoutPanel()
        Me.numTBOther = New System.Windows.Forms.NumericUpDown()
        Me.numTBPunt = New System.Windows.Forms.NumericUpDown()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.numTBKickoff = New System.Windows.Forms.NumericUpDown()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chkKOB = New System.Windows.Forms.CheckBox()
        Me.numKOB = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numDHolding = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.numDOffsides = New System.Windows.Forms.NumericUpDown()
        Me.chkDHolding = New System.Windows.Forms.CheckBox()
        Me.numDPassInterference = New System.Windows.Forms.NumericUpDown()
        Me.chkDTooManyMen = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numDFaceMaskMajor = New System.Windows.Forms.NumericUpDown()
        Me.numDTooManyMen = New System.Windows.Forms.NumericUpDown()
        Me.numDFaceMaskMinor = New System.Windows.Forms.NumericUpDown()
        Me.chkDOffsides = New System.Windows.Forms.CheckBox()
        Me.numDPersonalFoul = New System.Windows.Forms.NumericUpDown()
        Me.chkDFaceMaskMinor = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkDPassInterference = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkDFaceMaskMajor = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkDPersonalFoul = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkOHolding = New System.Windows.Forms.CheckBox()
        Me.chkOFalseStart = New System.Windows.Forms.CheckBox()
        Me.chkOPassInterference = New System.Windows.Forms.CheckBox()
        Me.chkODelay = New System.Windows.Forms.CheckBox()
        Me.chkOGrounding = New System.Windows.Forms.CheckBox()
        Me.chkOPersonalFoul = New System.Windows.Forms.CheckBox()
        Me.numOHolding = New System.Windows.Forms.NumericUpDown()
        Me.numOFalseStart = New System.Windows.Forms.NumericUpDown()
        Me.numOPassInterference = New System.Windows.Forms.NumericUpDown()
        Me.numODelay = New System.Windows.Forms.NumericUpDown()
        Me.numOGrounding = New System.Windows.Forms.NumericUpDown()
        Me.numOPersonalFoul = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.numTimeQuarter = New System.Windows.Forms.NumericUpDown()
        Me.numTimeQuarterOT = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel36 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.numQOB4 = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.numQOB3 = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.numQOB2 = New System.Windows.Forms.NumericUpDown()
        Me.numQOB1 = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel39 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel40 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdo2MinYes = New System.Windows.Forms.RadioButton()
        Me.rdo2MinNo = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.numPBPFontSize = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.numPBPDelay = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoStop1stYes = New System.Windows.Forms.RadioButton()
        Me.rdoStop1stNo = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoPlayClock50 = New System.Windows.Forms.RadioButton()
        Me.rdoPlayClock25 = New System.Windows.Forms.RadioButton()
        Me.rdoPlayClock45 = New System.Windows.Forms.RadioButton()
        Me.rdoPlayClock40 = New System.Windows.Forms.RadioButton()
        Me.rdoPlayClock35 = New System.Windows.Forms.RadioButton()
        Me.rdoPlayClock30 = New System.Windows.Forms.RadioButton()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel35 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRunIndex = New System.Windows.Forms.Label()
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblFGIndex = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel38 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tbBtnOpenField = New System.Windows.Forms.ToolStripButton()
        Me.tbLblFieldName = New System.Windows.Forms.ToolStripLabel()
        Me.picField = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel()
        Me.lstTeams = New System.Windows.Forms.CheckedListBox()
        Me.btnTransfer = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbBtnExit = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tbBtnSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.tbBtnSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.cboSwitch = New System.Windows.Forms.ToolStripComboBox()
        Me.tbTxtTeam = New System.Windows.Forms.ToolStripTextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel33 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel37 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblCurrentTeam = New System.Windows.Forms.Label()
        Me.numInjuryReducer = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel42 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        CType(Me.trkRunIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkFGIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTimePerPlayAdjuster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.grpVisitor.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.grpHome.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel34.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TableLayoutPanel31.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TableLayoutPanel32.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.TableLayoutPanel41.SuspendLayout()
        CType(Me.numTBOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTBPunt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTBKickoff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        CType(Me.numKOB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel16.SuspendLayout()
        CType(Me.numDHolding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDOffsides, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDPassInterference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDFaceMaskMajor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDTooManyMen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDFaceMaskMinor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDPersonalFoul, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel15.SuspendLayout()
        CType(Me.numOHolding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOFalseStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOPassInterference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numODelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOGrounding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOPersonalFoul, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        CType(Me.numTimeQuarter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTimeQuarterOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.TableLayoutPanel36.SuspendLayout()
        CType(Me.numQOB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numQOB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numQOB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numQOB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        Me.TableLayoutPanel39.SuspendLayout()
        Me.TableLayoutPanel40.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        CType(Me.numPBPFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPBPDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.TableLayoutPanel35.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.TableLayoutPanel29.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanel38.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.picField, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanel30.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel33.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel37.SuspendLayout()
        CType(Me.numInjuryReducer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel42.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kickoff From:"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.rdoKO30, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoKO40, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rdoKO35, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 17)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(225, 152)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'rdoKO30
        '
        Me.rdoKO30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoKO30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoKO30.Location = New System.Drawing.Point(3, 3)
        Me.rdoKO30.Name = "rdoKO30"
        Me.rdoKO30.Size = New System.Drawing.Size(219, 44)
        Me.rdoKO30.TabIndex = 0
        Me.rdoKO30.Text = "30 Yard Line"
        '
        'rdoKO40
        '
        Me.rdoKO40.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoKO40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoKO40.Location = New System.Drawing.Point(3, 103)
        Me.rdoKO40.Name = "rdoKO40"
        Me.rdoKO40.Size = New System.Drawing.Size(219, 46)
        Me.rdoKO40.TabIndex = 2
        Me.rdoKO40.Text = "40 Yard Line"
        '
        'rdoKO35
        '
        Me.rdoKO35.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoKO35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoKO35.Location = New System.Drawing.Point(3, 53)
        Me.rdoKO35.Name = "rdoKO35"
        Me.rdoKO35.Size = New System.Drawing.Size(219, 44)
        Me.rdoKO35.TabIndex = 1
        Me.rdoKO35.Text = "35 Yard Line"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(240, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Two Point Conversion:"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.rdo2PtNo, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.rdo2PtYes, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.rdo2PtYesFrom2, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 17)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(225, 152)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'rdo2PtNo
        '
        Me.rdo2PtNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo2PtNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdo2PtNo.Location = New System.Drawing.Point(3, 103)
        Me.rdo2PtNo.Name = "rdo2PtNo"
        Me.rdo2PtNo.Size = New System.Drawing.Size(219, 46)
        Me.rdo2PtNo.TabIndex = 2
        Me.rdo2PtNo.Text = "No"
        '
        'rdo2PtYes
        '
        Me.rdo2PtYes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo2PtYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdo2PtYes.Location = New System.Drawing.Point(3, 53)
        Me.rdo2PtYes.Name = "rdo2PtYes"
        Me.rdo2PtYes.Size = New System.Drawing.Size(219, 44)
        Me.rdo2PtYes.TabIndex = 1
        Me.rdo2PtYes.Text = "Yes"
        '
        'rdo2PtYesFrom2
        '
        Me.rdo2PtYesFrom2.AutoSize = True
        Me.rdo2PtYesFrom2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo2PtYesFrom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdo2PtYesFrom2.Location = New System.Drawing.Point(3, 3)
        Me.rdo2PtYesFrom2.Name = "rdo2PtYesFrom2"
        Me.rdo2PtYesFrom2.Size = New System.Drawing.Size(219, 44)
        Me.rdo2PtYesFrom2.TabIndex = 3
        Me.rdo2PtYesFrom2.TabStop = True
        Me.rdo2PtYesFrom2.Text = "2-Pt from 2 YL, Kicks from 15 YL"
        Me.ToolTip1.SetToolTip(Me.rdo2PtYesFrom2, "2-point conversion attempts are attempted from the 2 yard line.  Kick attempts are" &
        " placed at the 15 yard line.")
        Me.rdo2PtYesFrom2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(477, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "After Missed FG:"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.rdoFGSpot, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoFG20, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.rdoFGLOS, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 17)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(225, 152)
        Me.TableLayoutPanel5.TabIndex = 4
        '
        'rdoFGSpot
        '
        Me.rdoFGSpot.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoFGSpot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFGSpot.Location = New System.Drawing.Point(3, 3)
        Me.rdoFGSpot.Name = "rdoFGSpot"
        Me.rdoFGSpot.Size = New System.Drawing.Size(219, 44)
        Me.rdoFGSpot.TabIndex = 0
        Me.rdoFGSpot.Text = "Spot at Kick"
        '
        'rdoFG20
        '
        Me.rdoFG20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoFG20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFG20.Location = New System.Drawing.Point(3, 103)
        Me.rdoFG20.Name = "rdoFG20"
        Me.rdoFG20.Size = New System.Drawing.Size(219, 46)
        Me.rdoFG20.TabIndex = 2
        Me.rdoFG20.Text = "Spot at 20 Yard Line"
        '
        'rdoFGLOS
        '
        Me.rdoFGLOS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoFGLOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFGLOS.Location = New System.Drawing.Point(3, 53)
        Me.rdoFGLOS.Name = "rdoFGLOS"
        Me.rdoFGLOS.Size = New System.Drawing.Size(219, 44)
        Me.rdoFGLOS.TabIndex = 1
        Me.rdoFGLOS.Text = "Spot at Line of Scrimmage"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(714, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Goal Posts:"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.rdoGoalPostsBack, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.rdoGoalPostsGoalLine, 0, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 17)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(225, 152)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'rdoGoalPostsBack
        '
        Me.rdoGoalPostsBack.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoGoalPostsBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoGoalPostsBack.Location = New System.Drawing.Point(3, 3)
        Me.rdoGoalPostsBack.Name = "rdoGoalPostsBack"
        Me.rdoGoalPostsBack.Size = New System.Drawing.Size(219, 44)
        Me.rdoGoalPostsBack.TabIndex = 0
        Me.rdoGoalPostsBack.Text = "Back of End Zone"
        '
        'rdoGoalPostsGoalLine
        '
        Me.rdoGoalPostsGoalLine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoGoalPostsGoalLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoGoalPostsGoalLine.Location = New System.Drawing.Point(3, 53)
        Me.rdoGoalPostsGoalLine.Name = "rdoGoalPostsGoalLine"
        Me.rdoGoalPostsGoalLine.Size = New System.Drawing.Size(219, 44)
        Me.rdoGoalPostsGoalLine.TabIndex = 1
        Me.rdoGoalPostsGoalLine.Text = "Goal Line"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel13)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(951, 359)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Play By Play:"
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.rdoPBPMinimal, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.rdoPBPNormal, 0, 1)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 3
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(225, 150)
        Me.TableLayoutPanel13.TabIndex = 4
        '
        'rdoPBPMinimal
        '
        Me.rdoPBPMinimal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPBPMinimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPBPMinimal.Location = New System.Drawing.Point(3, 3)
        Me.rdoPBPMinimal.Name = "rdoPBPMinimal"
        Me.rdoPBPMinimal.Size = New System.Drawing.Size(219, 44)
        Me.rdoPBPMinimal.TabIndex = 0
        Me.rdoPBPMinimal.Text = "Minimal"
        '
        'rdoPBPNormal
        '
        Me.rdoPBPNormal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPBPNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPBPNormal.Location = New System.Drawing.Point(3, 53)
        Me.rdoPBPNormal.Name = "rdoPBPNormal"
        Me.rdoPBPNormal.Size = New System.Drawing.Size(219, 44)
        Me.rdoPBPNormal.TabIndex = 1
        Me.rdoPBPNormal.Text = "Normal"
        '
        'rdoOTContinuous
        '
        Me.rdoOTContinuous.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoOTContinuous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOTContinuous.Location = New System.Drawing.Point(3, 69)
        Me.rdoOTContinuous.Name = "rdoOTContinuous"
        Me.rdoOTContinuous.Size = New System.Drawing.Size(380, 27)
        Me.rdoOTContinuous.TabIndex = 2
        Me.rdoOTContinuous.Text = "Continuous Sudden Death"
        Me.ToolTip1.SetToolTip(Me.rdoOTContinuous, "Game continues until one team scores in OT.  Playoff OT rules until 2012.")
        '
        'rdoOTNone
        '
        Me.rdoOTNone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoOTNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOTNone.Location = New System.Drawing.Point(3, 3)
        Me.rdoOTNone.Name = "rdoOTNone"
        Me.rdoOTNone.Size = New System.Drawing.Size(380, 27)
        Me.rdoOTNone.TabIndex = 1
        Me.rdoOTNone.Text = "No Overtime"
        Me.ToolTip1.SetToolTip(Me.rdoOTNone, "No overtime.  Standard rule for regular season games until 1974.")
        '
        'rdoOTOne
        '
        Me.rdoOTOne.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoOTOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOTOne.Location = New System.Drawing.Point(3, 36)
        Me.rdoOTOne.Name = "rdoOTOne"
        Me.rdoOTOne.Size = New System.Drawing.Size(380, 27)
        Me.rdoOTOne.TabIndex = 0
        Me.rdoOTOne.Text = "One Period Sudden Death"
        Me.ToolTip1.SetToolTip(Me.rdoOTOne, "Normal until 2012.  Choose this for one period of sudden-death overtime")
        '
        'trkRunIndex
        '
        Me.trkRunIndex.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trkRunIndex.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanel28.SetColumnSpan(Me.trkRunIndex, 2)
        Me.trkRunIndex.Location = New System.Drawing.Point(3, 39)
        Me.trkRunIndex.Maximum = 50
        Me.trkRunIndex.Minimum = -50
        Me.trkRunIndex.Name = "trkRunIndex"
        Me.trkRunIndex.Size = New System.Drawing.Size(286, 30)
        Me.trkRunIndex.TabIndex = 17
        Me.trkRunIndex.TickFrequency = 10
        Me.ToolTip1.SetToolTip(Me.trkRunIndex, "Increases or decreases the tendency of a team to call running plays during the 1s" &
        "t and 3rd quarters.")
        '
        'trkFGIndex
        '
        Me.trkFGIndex.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trkFGIndex.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanel29.SetColumnSpan(Me.trkFGIndex, 2)
        Me.trkFGIndex.Location = New System.Drawing.Point(3, 39)
        Me.trkFGIndex.Maximum = 0
        Me.trkFGIndex.Minimum = -100
        Me.trkFGIndex.Name = "trkFGIndex"
        Me.trkFGIndex.Size = New System.Drawing.Size(286, 30)
        Me.trkFGIndex.TabIndex = 20
        Me.trkFGIndex.TickFrequency = 10
        Me.ToolTip1.SetToolTip(Me.trkFGIndex, "Increases or decreases the likelihood of a team attempting a field goal.")
        '
        'rdoPlayerSizeLg
        '
        Me.rdoPlayerSizeLg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPlayerSizeLg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPlayerSizeLg.Location = New System.Drawing.Point(3, 3)
        Me.rdoPlayerSizeLg.Name = "rdoPlayerSizeLg"
        Me.rdoPlayerSizeLg.Size = New System.Drawing.Size(380, 32)
        Me.rdoPlayerSizeLg.TabIndex = 0
        Me.rdoPlayerSizeLg.Text = "Large"
        Me.ToolTip1.SetToolTip(Me.rdoPlayerSizeLg, "Normal.  Choose this for one period of sudden-death overtime")
        '
        'rdoPlayerSizeSm
        '
        Me.rdoPlayerSizeSm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPlayerSizeSm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPlayerSizeSm.Location = New System.Drawing.Point(3, 79)
        Me.rdoPlayerSizeSm.Name = "rdoPlayerSizeSm"
        Me.rdoPlayerSizeSm.Size = New System.Drawing.Size(380, 32)
        Me.rdoPlayerSizeSm.TabIndex = 2
        Me.rdoPlayerSizeSm.Text = "Small"
        Me.ToolTip1.SetToolTip(Me.rdoPlayerSizeSm, "Game continues until one team scores in OT, such as in the playoffs")
        '
        'rdoPlayerSizeMd
        '
        Me.rdoPlayerSizeMd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPlayerSizeMd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPlayerSizeMd.Location = New System.Drawing.Point(3, 41)
        Me.rdoPlayerSizeMd.Name = "rdoPlayerSizeMd"
        Me.rdoPlayerSizeMd.Size = New System.Drawing.Size(380, 32)
        Me.rdoPlayerSizeMd.TabIndex = 1
        Me.rdoPlayerSizeMd.Text = "Medium"
        Me.ToolTip1.SetToolTip(Me.rdoPlayerSizeMd, "No overtime")
        '
        'rdoOT2013
        '
        Me.rdoOT2013.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoOT2013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOT2013.Location = New System.Drawing.Point(3, 102)
        Me.rdoOT2013.Name = "rdoOT2013"
        Me.rdoOT2013.Size = New System.Drawing.Size(380, 27)
        Me.rdoOT2013.TabIndex = 3
        Me.rdoOT2013.Text = "One Period Sudden Death but if FG 1st Poss, Opp gets chance"
        Me.ToolTip1.SetToolTip(Me.rdoOT2013, "If a team kicks a FG on the first possesion in OT, the other team gets a chance t" &
        "o score.  Adopted for playoffs in 2012 and all games in 2013.  Continues until o" &
        "ne team wins.")
        '
        'rdoOT2013Continuous
        '
        Me.rdoOT2013Continuous.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoOT2013Continuous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOT2013Continuous.Location = New System.Drawing.Point(3, 135)
        Me.rdoOT2013Continuous.Name = "rdoOT2013Continuous"
        Me.rdoOT2013Continuous.Size = New System.Drawing.Size(380, 27)
        Me.rdoOT2013Continuous.TabIndex = 4
        Me.rdoOT2013Continuous.Text = "Continuous Sudden Death, but if FG 1st Poss, Opp gets chance"
        Me.ToolTip1.SetToolTip(Me.rdoOT2013Continuous, "If a team kicks a FG on the first possesion in OT, the other team gets a chance t" &
        "o score.  Adopted for playoffs in 2012 and all games in 2013.")
        '
        'numTimePerPlayAdjuster
        '
        Me.numTimePerPlayAdjuster.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numTimePerPlayAdjuster.Location = New System.Drawing.Point(96, 3)
        Me.numTimePerPlayAdjuster.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numTimePerPlayAdjuster.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.numTimePerPlayAdjuster.Name = "numTimePerPlayAdjuster"
        Me.numTimePerPlayAdjuster.Size = New System.Drawing.Size(88, 23)
        Me.numTimePerPlayAdjuster.TabIndex = 3
        Me.numTimePerPlayAdjuster.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numTimePerPlayAdjuster, "Increasing this value will decrease " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the number of plays" &
        ", decreasing it" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will increase the number of plays, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by approximately 6" &
        " plays per 10 units.")
        Me.numTimePerPlayAdjuster.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel11)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(714, 181)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Month:"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthJune, 0, 5)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthNov, 1, 4)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthDec, 1, 5)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthAug, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthSep, 1, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthOct, 1, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthJan, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthJuly, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthFeb, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthMar, 0, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthApr, 0, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.rdoMonthMay, 0, 4)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 6
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(225, 150)
        Me.TableLayoutPanel11.TabIndex = 12
        '
        'rdoMonthJune
        '
        Me.rdoMonthJune.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoMonthJune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthJune.Location = New System.Drawing.Point(3, 123)
        Me.rdoMonthJune.Name = "rdoMonthJune"
        Me.rdoMonthJune.Size = New System.Drawing.Size(106, 24)
        Me.rdoMonthJune.TabIndex = 11
        Me.rdoMonthJune.Text = "June"
        '
        'rdoMonthNov
        '
        Me.rdoMonthNov.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoMonthNov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthNov.Location = New System.Drawing.Point(115, 99)
        Me.rdoMonthNov.Name = "rdoMonthNov"
        Me.rdoMonthNov.Size = New System.Drawing.Size(107, 18)
        Me.rdoMonthNov.TabIndex = 3
        Me.rdoMonthNov.Text = "Nov"
        '
        'rdoMonthDec
        '
        Me.rdoMonthDec.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoMonthDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthDec.Location = New System.Drawing.Point(115, 123)
        Me.rdoMonthDec.Name = "rdoMonthDec"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
