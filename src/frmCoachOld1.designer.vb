Partial Class frmCoachOld1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCoachOld1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuDefense = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuImportCoach = New System.Windows.Forms.MenuItem
        Me.mnuExportCoach = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.txtCoachName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboDefaultDef = New System.Windows.Forms.ComboBox
        Me.cboDefaultOff = New System.Windows.Forms.ComboBox
        Me.cmdFileEnd = New System.Windows.Forms.Button
        Me.cmdFileBegin = New System.Windows.Forms.Button
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.lblRecord = New System.Windows.Forms.Label
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSort = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboQuickFind = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.numLongYardageAhead = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.numLongYardageBehind = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.numLongYardageTied = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.numShortYardageAhead = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.numShortYardageBehind = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.numShortYardageTied = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.numOffenseStyle = New System.Windows.Forms.NumericUpDown
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.numThrowDeep = New System.Windows.Forms.NumericUpDown
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rdoSubstituteAsNeeded = New System.Windows.Forms.RadioButton
        Me.rdoSubstituteFrequently = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rdoDistributeKeyPlayers = New System.Windows.Forms.RadioButton
        Me.rdoDistributeEveryone = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.numRunFreq4 = New System.Windows.Forms.NumericUpDown
        Me.numRunFreq3 = New System.Windows.Forms.NumericUpDown
        Me.numRunFreq2 = New System.Windows.Forms.NumericUpDown
        Me.numRunFreq1 = New System.Windows.Forms.NumericUpDown
        Me.lblRunFreq4 = New System.Windows.Forms.Label
        Me.lblRunFreq3 = New System.Windows.Forms.Label
        Me.lblRunFreq2 = New System.Windows.Forms.Label
        Me.lblRunFreq1 = New System.Windows.Forms.Label
        Me.cboPlayerRunFreq = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.numRecFreq8 = New System.Windows.Forms.NumericUpDown
        Me.numRecFreq7 = New System.Windows.Forms.NumericUpDown
        Me.numRecFreq6 = New System.Windows.Forms.NumericUpDown
        Me.numRecFreq5 = New System.Windows.Forms.NumericUpDown
        Me.lblRecFreq8 = New System.Windows.Forms.Label
        Me.lblRecFreq7 = New System.Windows.Forms.Label
        Me.lblRecFreq6 = New System.Windows.Forms.Label
        Me.lblRecFreq5 = New System.Windows.Forms.Label
        Me.numRecFreq4 = New System.Windows.Forms.NumericUpDown
        Me.numRecFreq3 = New System.Windows.Forms.NumericUpDown
        Me.numRecFreq2 = New System.Windows.Forms.NumericUpDown
        Me.numRecFreq1 = New System.Windows.Forms.NumericUpDown
        Me.lblRecFreq4 = New System.Windows.Forms.Label
        Me.lblRecFreq3 = New System.Windows.Forms.Label
        Me.lblRecFreq2 = New System.Windows.Forms.Label
        Me.lblRecFreq1 = New System.Windows.Forms.Label
        Me.cboPlayerRecFreq = New System.Windows.Forms.ComboBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.btnClearFav = New System.Windows.Forms.Button
        Me.lblTotalFav = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.numFavorite = New System.Windows.Forms.NumericUpDown
        Me.cboFavFormations = New System.Windows.Forms.ComboBox
        Me.chkListFav = New System.Windows.Forms.CheckedListBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.btnClearNotFav = New System.Windows.Forms.Button
        Me.lblTotalNonFav = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.numNotFavorite = New System.Windows.Forms.NumericUpDown
        Me.cboNotFavFormations = New System.Windows.Forms.ComboBox
        Me.chkListNotFav = New System.Windows.Forms.CheckedListBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtTeamName = New System.Windows.Forms.TextBox
        Me.btnHire = New System.Windows.Forms.Button
        Me.btnFire = New System.Windows.Forms.Button
        Me.lblCoach = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnExportFrequencies = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnImportFrequencies = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.numLongYardageAhead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLongYardageBehind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLongYardageTied, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numShortYardageAhead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShortYardageBehind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShortYardageTied, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numOffenseStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numThrowDeep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.numRunFreq4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRunFreq3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRunFreq2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRunFreq1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.numRecFreq8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecFreq7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecFreq6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecFreq5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecFreq4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecFreq3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecFreq2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecFreq1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.numFavorite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.numNotFavorite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.mnuDefense, Me.MenuItem3, Me.MenuItem1, Me.MenuItem4})
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'mnuDefense
        '
        Me.mnuDefense.Index = 1
        Me.mnuDefense.Text = "&Defense"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImportCoach, Me.mnuExportCoach})
        Me.MenuItem3.Text = "&Import/Export"
        '
        'mnuImportCoach
        '
        Me.mnuImportCoach.Index = 0
        Me.mnuImportCoach.Text = "&Import Computer Coaching File"
        '
        'mnuExportCoach
        '
        Me.mnuExportCoach.Index = 1
        Me.mnuExportCoach.Text = "&Export Computer Coaching File"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&Help"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuItem2.Text = "Press F1 for Help"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = ""
        '
        'txtCoachName
        '
        Me.txtCoachName.Location = New System.Drawing.Point(640, 32)
        Me.txtCoachName.Name = "txtCoachName"
        Me.txtCoachName.Size = New System.Drawing.Size(144, 20)
        Me.txtCoachName.TabIndex = 0
        Me.txtCoachName.Text = ""
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Firebrick
        Me.Label1.Location = New System.Drawing.Point(640, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Coach Name:"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Firebrick
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Default Offense:"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Firebrick
        Me.Label3.Location = New System.Drawing.Point(136, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Default Defense:"
        '
        'cboDefaultDef
        '
        Me.cboDefaultDef.Location = New System.Drawing.Point(136, 80)
        Me.cboDefaultDef.Name = "cboDefaultDef"
        Me.cboDefaultDef.Size = New System.Drawing.Size(104, 21)
        Me.cboDefaultDef.TabIndex = 4
        Me.cboDefaultDef.Text = "Default Defense"
        '
        'cboDefaultOff
        '
        Me.cboDefaultOff.Location = New System.Drawing.Point(16, 80)
        Me.cboDefaultOff.Name = "cboDefaultOff"
        Me.cboDefaultOff.Size = New System.Drawing.Size(104, 21)
        Me.cboDefaultOff.TabIndex = 5
        Me.cboDefaultOff.Text = "Default Offense"
        '
        'cmdFileEnd
        '
        Me.cmdFileEnd.Image = CType(resources.GetObject("cmdFileEnd.Image"), System.Drawing.Image)
        Me.cmdFileEnd.Location = New System.Drawing.Point(760, 64)
        Me.cmdFileEnd.Name = "cmdFileEnd"
        Me.cmdFileEnd.Size = New System.Drawing.Size(24, 24)
        Me.cmdFileEnd.TabIndex = 174
        '
        'cmdFileBegin
        '
        Me.cmdFileBegin.Image = CType(resources.GetObject("cmdFileBegin.Image"), System.Drawing.Image)
        Me.cmdFileBegin.Location = New System.Drawing.Point(640, 64)
        Me.cmdFileBegin.Name = "cmdFileBegin"
        Me.cmdFileBegin.Size = New System.Drawing.Size(24, 24)
        Me.cmdFileBegin.TabIndex = 173
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(640, 88)
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(144, 16)
        Me.HScrollBar1.TabIndex = 172
        Me.HScrollBar1.Value = 1
        '
        'cmdNext
        '
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.Location = New System.Drawing.Point(736, 64)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(24, 23)
        Me.cmdNext.TabIndex = 171
        '
        'cmdPrev
        '
        Me.cmdPrev.Image = CType(resources.GetObject("cmdPrev.Image"), System.Drawing.Image)
        Me.cmdPrev.Location = New System.Drawing.Point(664, 64)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(24, 23)
        Me.cmdPrev.TabIndex = 170
        '
        'lblRecord
        '
        Me.lblRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecord.ForeColor = System.Drawing.Color.Red
        Me.lblRecord.Location = New System.Drawing.Point(688, 64)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(48, 23)
        Me.lblRecord.TabIndex = 169
        Me.lblRecord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(736, 112)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(48, 24)
        Me.btnNew.TabIndex = 181
        Me.btnNew.Text = "&New"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(688, 112)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(48, 24)
        Me.btnDelete.TabIndex = 180
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.Visible = False
        '
        'btnSort
        '
        Me.btnSort.Location = New System.Drawing.Point(640, 112)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Size = New System.Drawing.Size(48, 24)
        Me.btnSort.TabIndex = 179
        Me.btnSort.Text = "&Sort"
        Me.btnSort.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(648, 200)
        Me.ProgressBar1.Minimum = 1
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(144, 16)
        Me.ProgressBar1.TabIndex = 178
        Me.ProgressBar1.Value = 1
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(648, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 182
        Me.Label4.Text = "Quick Find"
        '
        'cboQuickFind
        '
        Me.cboQuickFind.Location = New System.Drawing.Point(648, 168)
        Me.cboQuickFind.Name = "cboQuickFind"
        Me.cboQuickFind.Size = New System.Drawing.Size(144, 21)
        Me.cboQuickFind.TabIndex = 183
        Me.cboQuickFind.Text = "Quick Find"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.numLongYardageAhead)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.numLongYardageBehind)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.numLongYardageTied)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox1.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 80)
        Me.GroupBox1.TabIndex = 188
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Use Long Yardage Offense:"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(152, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "Ahead:"
        '
        'numLongYardageAhead
        '
        Me.numLongYardageAhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLongYardageAhead.Location = New System.Drawing.Point(152, 40)
        Me.numLongYardageAhead.Name = "numLongYardageAhead"
        Me.numLongYardageAhead.Size = New System.Drawing.Size(56, 22)
        Me.numLongYardageAhead.TabIndex = 192
        Me.numLongYardageAhead.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(80, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "Behind:"
        '
        'numLongYardageBehind
        '
        Me.numLongYardageBehind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLongYardageBehind.Location = New System.Drawing.Point(80, 40)
        Me.numLongYardageBehind.Name = "numLongYardageBehind"
        Me.numLongYardageBehind.Size = New System.Drawing.Size(56, 22)
        Me.numLongYardageBehind.TabIndex = 190
        Me.numLongYardageBehind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 189
        Me.Label6.Text = "When Tied:"
        '
        'numLongYardageTied
        '
        Me.numLongYardageTied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLongYardageTied.Location = New System.Drawing.Point(8, 40)
        Me.numLongYardageTied.Name = "numLongYardageTied"
        Me.numLongYardageTied.Size = New System.Drawing.Size(56, 22)
        Me.numLongYardageTied.TabIndex = 188
        Me.numLongYardageTied.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.numShortYardageAhead)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.numShortYardageBehind)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.numShortYardageTied)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox2.Location = New System.Drawing.Point(16, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 80)
        Me.GroupBox2.TabIndex = 189
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Use Short Yardage Offense:"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(152, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 193
        Me.Label8.Text = "Ahead:"
        '
        'numShortYardageAhead
        '
        Me.numShortYardageAhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numShortYardageAhead.Location = New System.Drawing.Point(152, 40)
        Me.numShortYardageAhead.Name = "numShortYardageAhead"
        Me.numShortYardageAhead.Size = New System.Drawing.Size(56, 22)
        Me.numShortYardageAhead.TabIndex = 192
        Me.numShortYardageAhead.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(80, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 191
        Me.Label9.Text = "Behind:"
        '
        'numShortYardageBehind
        '
        Me.numShortYardageBehind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numShortYardageBehind.Location = New System.Drawing.Point(80, 40)
        Me.numShortYardageBehind.Name = "numShortYardageBehind"
        Me.numShortYardageBehind.Size = New System.Drawing.Size(56, 22)
        Me.numShortYardageBehind.TabIndex = 190
        Me.numShortYardageBehind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(8, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 189
        Me.Label10.Text = "When Tied:"
        '
        'numShortYardageTied
        '
        Me.numShortYardageTied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numShortYardageTied.Location = New System.Drawing.Point(8, 40)
        Me.numShortYardageTied.Name = "numShortYardageTied"
        Me.numShortYardageTied.Size = New System.Drawing.Size(56, 22)
        Me.numShortYardageTied.TabIndex = 188
        Me.numShortYardageTied.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.numOffenseStyle)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox3.Location = New System.Drawing.Point(248, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox3.TabIndex = 190
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Offense Style"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 16)
        Me.Label12.TabIndex = 192
        Me.Label12.Text = "Ball Control"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 191
        Me.Label11.Text = "Pass Happy"
        '
        'numOffenseStyle
        '
        Me.numOffenseStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numOffenseStyle.Location = New System.Drawing.Point(16, 33)
        Me.numOffenseStyle.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numOffenseStyle.Name = "numOffenseStyle"
        Me.numOffenseStyle.Size = New System.Drawing.Size(56, 22)
        Me.numOffenseStyle.TabIndex = 190
        Me.numOffenseStyle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.numThrowDeep)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox4.Location = New System.Drawing.Point(360, 112)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox4.TabIndex = 191
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Throw Deep"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(16, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 16)
        Me.Label13.TabIndex = 192
        Me.Label13.Text = "Rarely"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(16, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.TabIndex = 191
        Me.Label14.Text = "Frequently"
        '
        'numThrowDeep
        '
        Me.numThrowDeep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numThrowDeep.Location = New System.Drawing.Point(16, 33)
        Me.numThrowDeep.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numThrowDeep.Name = "numThrowDeep"
        Me.numThrowDeep.Size = New System.Drawing.Size(56, 22)
        Me.numThrowDeep.TabIndex = 190
        Me.numThrowDeep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rdoSubstituteAsNeeded)
        Me.GroupBox6.Controls.Add(Me.rdoSubstituteFrequently)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox6.Location = New System.Drawing.Point(360, 200)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox6.TabIndex = 193
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Substitute"
        '
        'rdoSubstituteAsNeeded
        '
        Me.rdoSubstituteAsNeeded.ForeColor = System.Drawing.Color.Black
        Me.rdoSubstituteAsNeeded.Location = New System.Drawing.Point(8, 48)
        Me.rdoSubstituteAsNeeded.Name = "rdoSubstituteAsNeeded"
        Me.rdoSubstituteAsNeeded.Size = New System.Drawing.Size(88, 16)
        Me.rdoSubstituteAsNeeded.TabIndex = 2
        Me.rdoSubstituteAsNeeded.Text = "As Needed"
        '
        'rdoSubstituteFrequently
        '
        Me.rdoSubstituteFrequently.ForeColor = System.Drawing.Color.Black
        Me.rdoSubstituteFrequently.Location = New System.Drawing.Point(8, 24)
        Me.rdoSubstituteFrequently.Name = "rdoSubstituteFrequently"
        Me.rdoSubstituteFrequently.Size = New System.Drawing.Size(88, 16)
        Me.rdoSubstituteFrequently.TabIndex = 1
        Me.rdoSubstituteFrequently.Text = "Frequently"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rdoDistributeKeyPlayers)
        Me.GroupBox5.Controls.Add(Me.rdoDistributeEveryone)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox5.Location = New System.Drawing.Point(248, 200)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox5.TabIndex = 192
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Distribute Ball"
        '
        'rdoDistributeKeyPlayers
        '
        Me.rdoDistributeKeyPlayers.ForeColor = System.Drawing.Color.Black
        Me.rdoDistributeKeyPlayers.Location = New System.Drawing.Point(8, 48)
        Me.rdoDistributeKeyPlayers.Name = "rdoDistributeKeyPlayers"
        Me.rdoDistributeKeyPlayers.Size = New System.Drawing.Size(88, 16)
        Me.rdoDistributeKeyPlayers.TabIndex = 1
        Me.rdoDistributeKeyPlayers.Text = "Key Players"
        '
        'rdoDistributeEveryone
        '
        Me.rdoDistributeEveryone.ForeColor = System.Drawing.Color.Black
        Me.rdoDistributeEveryone.Location = New System.Drawing.Point(8, 24)
        Me.rdoDistributeEveryone.Name = "rdoDistributeEveryone"
        Me.rdoDistributeEveryone.Size = New System.Drawing.Size(88, 16)
        Me.rdoDistributeEveryone.TabIndex = 0
        Me.rdoDistributeEveryone.Text = "To Everyone"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.numRunFreq4)
        Me.GroupBox7.Controls.Add(Me.numRunFreq3)
        Me.GroupBox7.Controls.Add(Me.numRunFreq2)
        Me.GroupBox7.Controls.Add(Me.numRunFreq1)
        Me.GroupBox7.Controls.Add(Me.lblRunFreq4)
        Me.GroupBox7.Controls.Add(Me.lblRunFreq3)
        Me.GroupBox7.Controls.Add(Me.lblRunFreq2)
        Me.GroupBox7.Controls.Add(Me.lblRunFreq1)
        Me.GroupBox7.Controls.Add(Me.cboPlayerRunFreq)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox7.Location = New System.Drawing.Point(480, 112)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(152, 152)
        Me.GroupBox7.TabIndex = 194
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Run Frequencies"
        '
        'numRunFreq4
        '
        Me.numRunFreq4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRunFreq4.Location = New System.Drawing.Point(96, 120)
        Me.numRunFreq4.Name = "numRunFreq4"
        Me.numRunFreq4.Size = New System.Drawing.Size(48, 20)
        Me.numRunFreq4.TabIndex = 8
        Me.numRunFreq4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRunFreq3
        '
        Me.numRunFreq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRunFreq3.Location = New System.Drawing.Point(96, 96)
        Me.numRunFreq3.Name = "numRunFreq3"
        Me.numRunFreq3.Size = New System.Drawing.Size(48, 20)
        Me.numRunFreq3.TabIndex = 7
        Me.numRunFreq3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRunFreq2
        '
        Me.numRunFreq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRunFreq2.Location = New System.Drawing.Point(96, 72)
        Me.numRunFreq2.Name = "numRunFreq2"
        Me.numRunFreq2.Size = New System.Drawing.Size(48, 20)
        Me.numRunFreq2.TabIndex = 6
        Me.numRunFreq2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRunFreq1
        '
        Me.numRunFreq1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRunFreq1.Location = New System.Drawing.Point(96, 48)
        Me.numRunFreq1.Name = "numRunFreq1"
        Me.numRunFreq1.Size = New System.Drawing.Size(48, 20)
        Me.numRunFreq1.TabIndex = 5
        Me.numRunFreq1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRunFreq4
        '
        Me.lblRunFreq4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRunFreq4.ForeColor = System.Drawing.Color.Black
        Me.lblRunFreq4.Location = New System.Drawing.Point(8, 120)
        Me.lblRunFreq4.Name = "lblRunFreq4"
        Me.lblRunFreq4.Size = New System.Drawing.Size(88, 16)
        Me.lblRunFreq4.TabIndex = 4
        '
        'lblRunFreq3
        '
        Me.lblRunFreq3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRunFreq3.ForeColor = System.Drawing.Color.Black
        Me.lblRunFreq3.Location = New System.Drawing.Point(8, 96)
        Me.lblRunFreq3.Name = "lblRunFreq3"
        Me.lblRunFreq3.Size = New System.Drawing.Size(88, 16)
        Me.lblRunFreq3.TabIndex = 3
        '
        'lblRunFreq2
        '
        Me.lblRunFreq2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRunFreq2.ForeColor = System.Drawing.Color.Black
        Me.lblRunFreq2.Location = New System.Drawing.Point(8, 72)
        Me.lblRunFreq2.Name = "lblRunFreq2"
        Me.lblRunFreq2.Size = New System.Drawing.Size(88, 16)
        Me.lblRunFreq2.TabIndex = 2
        '
        'lblRunFreq1
        '
        Me.lblRunFreq1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRunFreq1.ForeColor = System.Drawing.Color.Black
        Me.lblRunFreq1.Location = New System.Drawing.Point(8, 48)
        Me.lblRunFreq1.Name = "lblRunFreq1"
        Me.lblRunFreq1.Size = New System.Drawing.Size(88, 16)
        Me.lblRunFreq1.TabIndex = 1
        '
        'cboPlayerRunFreq
        '
        Me.cboPlayerRunFreq.Location = New System.Drawing.Point(8, 24)
        Me.cboPlayerRunFreq.Name = "cboPlayerRunFreq"
        Me.cboPlayerRunFreq.Size = New System.Drawing.Size(136, 21)
        Me.cboPlayerRunFreq.TabIndex = 0
        Me.cboPlayerRunFreq.Text = "Select Players List"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.numRecFreq8)
        Me.GroupBox8.Controls.Add(Me.numRecFreq7)
        Me.GroupBox8.Controls.Add(Me.numRecFreq6)
        Me.GroupBox8.Controls.Add(Me.numRecFreq5)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq8)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq7)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq6)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq5)
        Me.GroupBox8.Controls.Add(Me.numRecFreq4)
        Me.GroupBox8.Controls.Add(Me.numRecFreq3)
        Me.GroupBox8.Controls.Add(Me.numRecFreq2)
        Me.GroupBox8.Controls.Add(Me.numRecFreq1)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq4)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq3)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq2)
        Me.GroupBox8.Controls.Add(Me.lblRecFreq1)
        Me.GroupBox8.Controls.Add(Me.cboPlayerRecFreq)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox8.Location = New System.Drawing.Point(480, 272)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(152, 248)
        Me.GroupBox8.TabIndex = 195
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Rec Frequencies"
        '
        'numRecFreq8
        '
        Me.numRecFreq8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq8.Location = New System.Drawing.Point(96, 216)
        Me.numRecFreq8.Name = "numRecFreq8"
        Me.numRecFreq8.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq8.TabIndex = 16
        Me.numRecFreq8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRecFreq7
        '
        Me.numRecFreq7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq7.Location = New System.Drawing.Point(96, 192)
        Me.numRecFreq7.Name = "numRecFreq7"
        Me.numRecFreq7.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq7.TabIndex = 15
        Me.numRecFreq7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRecFreq6
        '
        Me.numRecFreq6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq6.Location = New System.Drawing.Point(96, 168)
        Me.numRecFreq6.Name = "numRecFreq6"
        Me.numRecFreq6.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq6.TabIndex = 14
        Me.numRecFreq6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRecFreq5
        '
        Me.numRecFreq5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq5.Location = New System.Drawing.Point(96, 144)
        Me.numRecFreq5.Name = "numRecFreq5"
        Me.numRecFreq5.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq5.TabIndex = 13
        Me.numRecFreq5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRecFreq8
        '
        Me.lblRecFreq8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq8.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq8.Location = New System.Drawing.Point(8, 216)
        Me.lblRecFreq8.Name = "lblRecFreq8"
        Me.lblRecFreq8.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq8.TabIndex = 12
        '
        'lblRecFreq7
        '
        Me.lblRecFreq7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq7.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq7.Location = New System.Drawing.Point(8, 192)
        Me.lblRecFreq7.Name = "lblRecFreq7"
        Me.lblRecFreq7.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq7.TabIndex = 11
        '
        'lblRecFreq6
        '
        Me.lblRecFreq6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq6.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq6.Location = New System.Drawing.Point(8, 168)
        Me.lblRecFreq6.Name = "lblRecFreq6"
        Me.lblRecFreq6.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq6.TabIndex = 10
        '
        'lblRecFreq5
        '
        Me.lblRecFreq5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq5.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq5.Location = New System.Drawing.Point(8, 144)
        Me.lblRecFreq5.Name = "lblRecFreq5"
        Me.lblRecFreq5.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq5.TabIndex = 9
        '
        'numRecFreq4
        '
        Me.numRecFreq4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq4.Location = New System.Drawing.Point(96, 120)
        Me.numRecFreq4.Name = "numRecFreq4"
        Me.numRecFreq4.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq4.TabIndex = 8
        Me.numRecFreq4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRecFreq3
        '
        Me.numRecFreq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq3.Location = New System.Drawing.Point(96, 96)
        Me.numRecFreq3.Name = "numRecFreq3"
        Me.numRecFreq3.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq3.TabIndex = 7
        Me.numRecFreq3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRecFreq2
        '
        Me.numRecFreq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq2.Location = New System.Drawing.Point(96, 72)
        Me.numRecFreq2.Name = "numRecFreq2"
        Me.numRecFreq2.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq2.TabIndex = 6
        Me.numRecFreq2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numRecFreq1
        '
        Me.numRecFreq1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecFreq1.Location = New System.Drawing.Point(96, 48)
        Me.numRecFreq1.Name = "numRecFreq1"
        Me.numRecFreq1.Size = New System.Drawing.Size(48, 20)
        Me.numRecFreq1.TabIndex = 5
        Me.numRecFreq1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRecFreq4
        '
        Me.lblRecFreq4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq4.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq4.Location = New System.Drawing.Point(8, 120)
        Me.lblRecFreq4.Name = "lblRecFreq4"
        Me.lblRecFreq4.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq4.TabIndex = 4
        '
        'lblRecFreq3
        '
        Me.lblRecFreq3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq3.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq3.Location = New System.Drawing.Point(8, 96)
        Me.lblRecFreq3.Name = "lblRecFreq3"
        Me.lblRecFreq3.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq3.TabIndex = 3
        '
        'lblRecFreq2
        '
        Me.lblRecFreq2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq2.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq2.Location = New System.Drawing.Point(8, 72)
        Me.lblRecFreq2.Name = "lblRecFreq2"
        Me.lblRecFreq2.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq2.TabIndex = 2
        '
        'lblRecFreq1
        '
        Me.lblRecFreq1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecFreq1.ForeColor = System.Drawing.Color.Black
        Me.lblRecFreq1.Location = New System.Drawing.Point(8, 48)
        Me.lblRecFreq1.Name = "lblRecFreq1"
        Me.lblRecFreq1.Size = New System.Drawing.Size(88, 16)
        Me.lblRecFreq1.TabIndex = 1
        '
        'cboPlayerRecFreq
        '
        Me.cboPlayerRecFreq.Location = New System.Drawing.Point(8, 24)
        Me.cboPlayerRecFreq.Name = "cboPlayerRecFreq"
        Me.cboPlayerRecFreq.Size = New System.Drawing.Size(136, 21)
        Me.cboPlayerRecFreq.TabIndex = 0
        Me.cboPlayerRecFreq.Text = "Select Players List"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnClearFav)
        Me.GroupBox9.Controls.Add(Me.lblTotalFav)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.numFavorite)
        Me.GroupBox9.Controls.Add(Me.cboFavFormations)
        Me.GroupBox9.Controls.Add(Me.chkListFav)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox9.Location = New System.Drawing.Point(16, 288)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(216, 232)
        Me.GroupBox9.TabIndex = 196
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Favorite Play List"
        '
        'btnClearFav
        '
        Me.btnClearFav.Location = New System.Drawing.Point(160, 200)
        Me.btnClearFav.Name = "btnClearFav"
        Me.btnClearFav.Size = New System.Drawing.Size(48, 23)
        Me.btnClearFav.TabIndex = 197
        Me.btnClearFav.Text = "Clear"
        '
        'lblTotalFav
        '
        Me.lblTotalFav.Location = New System.Drawing.Point(8, 40)
        Me.lblTotalFav.Name = "lblTotalFav"
        Me.lblTotalFav.Size = New System.Drawing.Size(56, 16)
        Me.lblTotalFav.TabIndex = 196
        Me.lblTotalFav.Text = "Total:"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(64, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 16)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "Call%"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numFavorite
        '
        Me.numFavorite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFavorite.Location = New System.Drawing.Point(104, 40)
        Me.numFavorite.Name = "numFavorite"
        Me.numFavorite.Size = New System.Drawing.Size(56, 22)
        Me.numFavorite.TabIndex = 193
        Me.numFavorite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboFavFormations
        '
        Me.cboFavFormations.Location = New System.Drawing.Point(8, 16)
        Me.cboFavFormations.Name = "cboFavFormations"
        Me.cboFavFormations.Size = New System.Drawing.Size(152, 21)
        Me.cboFavFormations.TabIndex = 1
        Me.cboFavFormations.Text = "Formations"
        '
        'chkListFav
        '
        Me.chkListFav.Location = New System.Drawing.Point(8, 64)
        Me.chkListFav.Name = "chkListFav"
        Me.chkListFav.Size = New System.Drawing.Size(152, 154)
        Me.chkListFav.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnClearNotFav)
        Me.GroupBox10.Controls.Add(Me.lblTotalNonFav)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Controls.Add(Me.numNotFavorite)
        Me.GroupBox10.Controls.Add(Me.cboNotFavFormations)
        Me.GroupBox10.Controls.Add(Me.chkListNotFav)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox10.Location = New System.Drawing.Point(248, 288)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(216, 232)
        Me.GroupBox10.TabIndex = 197
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Little Used Plays"
        '
        'btnClearNotFav
        '
        Me.btnClearNotFav.Location = New System.Drawing.Point(160, 200)
        Me.btnClearNotFav.Name = "btnClearNotFav"
        Me.btnClearNotFav.Size = New System.Drawing.Size(48, 23)
        Me.btnClearNotFav.TabIndex = 198
        Me.btnClearNotFav.Text = "Clear"
        '
        'lblTotalNonFav
        '
        Me.lblTotalNonFav.Location = New System.Drawing.Point(8, 40)
        Me.lblTotalNonFav.Name = "lblTotalNonFav"
        Me.lblTotalNonFav.Size = New System.Drawing.Size(56, 16)
        Me.lblTotalNonFav.TabIndex = 197
        Me.lblTotalNonFav.Text = "Total:"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(64, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 194
        Me.Label15.Text = "Call%"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numNotFavorite
        '
        Me.numNotFavorite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numNotFavorite.Location = New System.Drawing.Point(104, 40)
        Me.numNotFavorite.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numNotFavorite.Name = "numNotFavorite"
        Me.numNotFavorite.Size = New System.Drawing.Size(56, 22)
        Me.numNotFavorite.TabIndex = 193
        Me.numNotFavorite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboNotFavFormations
        '
        Me.cboNotFavFormations.Location = New System.Drawing.Point(8, 16)
        Me.cboNotFavFormations.Name = "cboNotFavFormations"
        Me.cboNotFavFormations.Size = New System.Drawing.Size(152, 21)
        Me.cboNotFavFormations.TabIndex = 1
        Me.cboNotFavFormations.Text = "Formations"
        '
        'chkListNotFav
        '
        Me.chkListNotFav.Location = New System.Drawing.Point(8, 64)
        Me.chkListNotFav.Name = "chkListNotFav"
        Me.chkListNotFav.Size = New System.Drawing.Size(152, 154)
        Me.chkListNotFav.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(16, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(168, 16)
        Me.Label26.TabIndex = 199
        Me.Label26.Text = "Team Name:"
        '
        'txtTeamName
        '
        Me.txtTeamName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamName.Location = New System.Drawing.Point(16, 32)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(176, 23)
        Me.txtTeamName.TabIndex = 198
        Me.txtTeamName.Text = ""
        '
        'btnHire
        '
        Me.btnHire.Location = New System.Drawing.Point(200, 32)
        Me.btnHire.Name = "btnHire"
        Me.btnHire.Size = New System.Drawing.Size(48, 24)
        Me.btnHire.TabIndex = 200
        Me.btnHire.Text = "Hire"
        '
        'btnFire
        '
        Me.btnFire.Location = New System.Drawing.Point(248, 32)
        Me.btnFire.Name = "btnFire"
        Me.btnFire.Size = New System.Drawing.Size(48, 24)
        Me.btnFire.TabIndex = 201
        Me.btnFire.Text = "Fire"
        '
        'lblCoach
        '
        Me.lblCoach.Location = New System.Drawing.Point(296, 32)
        Me.lblCoach.Name = "lblCoach"
        Me.lblCoach.Size = New System.Drawing.Size(328, 24)
        Me.lblCoach.TabIndex = 202
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Football7\Help\help_org.chm"
        '
        'btnExportFrequencies
        '
        Me.btnExportFrequencies.Location = New System.Drawing.Point(648, 264)
        Me.btnExportFrequencies.Name = "btnExportFrequencies"
        Me.btnExportFrequencies.Size = New System.Drawing.Size(144, 32)
        Me.btnExportFrequencies.TabIndex = 203
        Me.btnExportFrequencies.Text = "Export Frequencies to Player File"
        Me.ToolTip1.SetToolTip(Me.btnExportFrequencies, "This function will export the run and pass frequencies on this page in to the play" & _
                "er file.")
        '
        'btnImportFrequencies
        '
        Me.btnImportFrequencies.Location = New System.Drawing.Point(648, 224)
        Me.btnImportFrequencies.Name = "btnImportFrequencies"
        Me.btnImportFrequencies.Size = New System.Drawing.Size(144, 32)
        Me.btnImportFrequencies.TabIndex = 204
        Me.btnImportFrequencies.Text = "Import Frequencies from Player File"
        '
        'frmCoachOld1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1028, 725)
        Me.Controls.Add(Me.btnImportFrequencies)
        Me.Controls.Add(Me.btnExportFrequencies)
        Me.Controls.Add(Me.lblCoach)
        Me.Controls.Add(Me.btnFire)
        Me.Controls.Add(Me.btnHire)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtTeamName)
        Me.Controls.Add(Me.txtCoachName)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cboQuickFind)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSort)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdFileEnd)
        Me.Controls.Add(Me.cmdFileBegin)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.lblRecord)
        Me.Controls.Add(Me.cboDefaultOff)
        Me.Controls.Add(Me.cboDefaultDef)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmCoachOld1"
        Me.ShowInTaskbar = False
        Me.Text = "Computer Coach Editor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.numLongYardageAhead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLongYardageBehind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLongYardageTied, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.numShortYardageAhead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShortYardageBehind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShortYardageTied, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.numOffenseStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numThrowDeep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.numRunFreq4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRunFreq3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRunFreq2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRunFreq1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.numRecFreq8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecFreq7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecFreq6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecFreq5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecFreq4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecFreq3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecFreq2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecFreq1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.numFavorite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.numNotFavorite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
