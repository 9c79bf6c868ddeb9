Imports System.ComponentModel
Partial Class frmCoachOldDef1
   Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuOffense As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultDef As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numPassDefClose As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPassDefBehind As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numPassDefAhead As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents numShortDefAhead As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numShortDefBehind As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numShortDefClose As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents rdoCovZone As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCovMan As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCovPrevent As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCovCombo As System.Windows.Forms.RadioButton
    Friend WithEvents numCovZone As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCovMan As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCovCombo As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCovPrevent As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDefenseStyle As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoSubstituteAsNeeded As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSubstituteFrequently As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCoachName As System.Windows.Forms.Label
    Friend WithEvents rdoPreventRarely As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPreventEndOfHalf As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPreventFrequently As System.Windows.Forms.RadioButton
    Friend WithEvents numKey2Tm As System.Windows.Forms.NumericUpDown
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCoachOldDef1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuOffense = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboDefaultDef = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.numPassDefAhead = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.numPassDefBehind = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numPassDefClose = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.numShortDefAhead = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.numShortDefBehind = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.numShortDefClose = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdoCovPrevent = New System.Windows.Forms.RadioButton
        Me.rdoCovCombo = New System.Windows.Forms.RadioButton
        Me.rdoCovMan = New System.Windows.Forms.RadioButton
        Me.rdoCovZone = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.numCovPrevent = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.numCovCombo = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.numCovMan = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.numCovZone = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.numDefenseStyle = New System.Windows.Forms.NumericUpDown
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rdoSubstituteAsNeeded = New System.Windows.Forms.RadioButton
        Me.rdoSubstituteFrequently = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.numKey2Tm = New System.Windows.Forms.NumericUpDown
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rdoPreventRarely = New System.Windows.Forms.RadioButton
        Me.rdoPreventEndOfHalf = New System.Windows.Forms.RadioButton
        Me.rdoPreventFrequently = New System.Windows.Forms.RadioButton
        Me.lblCoachName = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        CType(Me.numPassDefAhead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPassDefBehind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPassDefClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numShortDefAhead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShortDefBehind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShortDefClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numCovPrevent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCovCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCovMan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCovZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.numDefenseStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.numKey2Tm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOffense, Me.MenuItem1})
        '
        'mnuOffense
        '
        Me.mnuOffense.Index = 0
        Me.mnuOffense.Text = "&Offense"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&Help"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Press F1 for Help"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(240, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Default Defense:"
        '
        'cboDefaultDef
        '
        Me.cboDefaultDef.Location = New System.Drawing.Point(240, 32)
        Me.cboDefaultDef.Name = "cboDefaultDef"
        Me.cboDefaultDef.Size = New System.Drawing.Size(121, 21)
        Me.cboDefaultDef.TabIndex = 1
        Me.cboDefaultDef.Text = "Default Defense"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.numPassDefAhead)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.numPassDefBehind)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.numPassDefClose)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox1.Location = New System.Drawing.Point(16, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 112)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pass Defense"
        '
        'numPassDefAhead
        '
        Me.numPassDefAhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPassDefAhead.Location = New System.Drawing.Point(88, 72)
        Me.numPassDefAhead.Name = "numPassDefAhead"
        Me.numPassDefAhead.Size = New System.Drawing.Size(56, 20)
        Me.numPassDefAhead.TabIndex = 5
        Me.numPassDefAhead.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Ahead"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numPassDefBehind
        '
        Me.numPassDefBehind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPassDefBehind.Location = New System.Drawing.Point(88, 48)
        Me.numPassDefBehind.Name = "numPassDefBehind"
        Me.numPassDefBehind.Size = New System.Drawing.Size(56, 20)
        Me.numPassDefBehind.TabIndex = 3
        Me.numPassDefBehind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Behind"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numPassDefClose
        '
        Me.numPassDefClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPassDefClose.Location = New System.Drawing.Point(88, 24)
        Me.numPassDefClose.Name = "numPassDefClose"
        Me.numPassDefClose.Size = New System.Drawing.Size(56, 20)
        Me.numPassDefClose.TabIndex = 1
        Me.numPassDefClose.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Close Score"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.numShortDefAhead)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.numShortDefBehind)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.numShortDefClose)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox2.Location = New System.Drawing.Point(176, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 112)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Short Yardage Defense"
        '
        'numShortDefAhead
        '
        Me.numShortDefAhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numShortDefAhead.Location = New System.Drawing.Point(88, 72)
        Me.numShortDefAhead.Name = "numShortDefAhead"
        Me.numShortDefAhead.Size = New System.Drawing.Size(56, 20)
        Me.numShortDefAhead.TabIndex = 5
        Me.numShortDefAhead.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Ahead"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numShortDefBehind
        '
        Me.numShortDefBehind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numShortDefBehind.Location = New System.Drawing.Point(88, 48)
        Me.numShortDefBehind.Name = "numShortDefBehind"
        Me.numShortDefBehind.Size = New System.Drawing.Size(56, 20)
        Me.numShortDefBehind.TabIndex = 3
        Me.numShortDefBehind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Behind"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numShortDefClose
        '
        Me.numShortDefClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numShortDefClose.Location = New System.Drawing.Point(88, 24)
        Me.numShortDefClose.Name = "numShortDefClose"
        Me.numShortDefClose.Size = New System.Drawing.Size(56, 20)
        Me.numShortDefClose.TabIndex = 1
        Me.numShortDefClose.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Close Score"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoCovPrevent)
        Me.GroupBox3.Controls.Add(Me.rdoCovCombo)
        Me.GroupBox3.Controls.Add(Me.rdoCovMan)
        Me.GroupBox3.Controls.Add(Me.rdoCovZone)
        Me.GroupBox3.Location = New System.Drawing.Point(336, 72)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(152, 112)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Primary Cover"
        '
        'rdoCovPrevent
        '
        Me.rdoCovPrevent.ForeColor = System.Drawing.Color.Black
        Me.rdoCovPrevent.Location = New System.Drawing.Point(12, 76)
        Me.rdoCovPrevent.Name = "rdoCovPrevent"
        Me.rdoCovPrevent.Size = New System.Drawing.Size(128, 16)
        Me.rdoCovPrevent.TabIndex = 3
        Me.rdoCovPrevent.Text = "Prevent"
        '
        'rdoCovCombo
        '
        Me.rdoCovCombo.ForeColor = System.Drawing.Color.Black
        Me.rdoCovCombo.Location = New System.Drawing.Point(12, 56)
        Me.rdoCovCombo.Name = "rdoCovCombo"
        Me.rdoCovCombo.Size = New System.Drawing.Size(128, 16)
        Me.rdoCovCombo.TabIndex = 2
        Me.rdoCovCombo.Text = "Combination"
        '
        'rdoCovMan
        '
        Me.rdoCovMan.ForeColor = System.Drawing.Color.Black
        Me.rdoCovMan.Location = New System.Drawing.Point(12, 36)
        Me.rdoCovMan.Name = "rdoCovMan"
        Me.rdoCovMan.Size = New System.Drawing.Size(128, 16)
        Me.rdoCovMan.TabIndex = 1
        Me.rdoCovMan.Text = "Man to Man"
        '
        'rdoCovZone
        '
        Me.rdoCovZone.ForeColor = System.Drawing.Color.Black
        Me.rdoCovZone.Location = New System.Drawing.Point(12, 16)
        Me.rdoCovZone.Name = "rdoCovZone"
        Me.rdoCovZone.Size = New System.Drawing.Size(128, 16)
        Me.rdoCovZone.TabIndex = 0
        Me.rdoCovZone.Text = "Zone"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.numCovPrevent)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.numCovCombo)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.numCovMan)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.numCovZone)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(496, 72)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(152, 112)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Coverage Percentages"
        '
        'numCovPrevent
        '
        Me.numCovPrevent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCovPrevent.Location = New System.Drawing.Point(80, 88)
        Me.numCovPrevent.Name = "numCovPrevent"
        Me.numCovPrevent.Size = New System.Drawing.Size(56, 20)
        Me.numCovPrevent.TabIndex = 7
        Me.numCovPrevent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Prevent"
        '
        'numCovCombo
        '
        Me.numCovCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCovCombo.Location = New System.Drawing.Point(80, 64)
        Me.numCovCombo.Name = "numCovCombo"
        Me.numCovCombo.Size = New System.Drawing.Size(56, 20)
        Me.numCovCombo.TabIndex = 5
        Me.numCovCombo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(16, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Combo"
        '
        'numCovMan
        '
        Me.numCovMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCovMan.Location = New System.Drawing.Point(80, 40)
        Me.numCovMan.Name = "numCovMan"
        Me.numCovMan.Size = New System.Drawing.Size(56, 20)
        Me.numCovMan.TabIndex = 3
        Me.numCovMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Man"
        '
        'numCovZone
        '
        Me.numCovZone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCovZone.Location = New System.Drawing.Point(80, 16)
        Me.numCovZone.Name = "numCovZone"
        Me.numCovZone.Size = New System.Drawing.Size(56, 20)
        Me.numCovZone.TabIndex = 1
        Me.numCovZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(16, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Zone"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.numDefenseStyle)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox5.Location = New System.Drawing.Point(16, 200)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox5.TabIndex = 191
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Defense Style"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 16)
        Me.Label12.TabIndex = 192
        Me.Label12.Text = "Bend/Break"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(16, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 16)
        Me.Label13.TabIndex = 191
        Me.Label13.Text = "Attack"
        '
        'numDefenseStyle
        '
        Me.numDefenseStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDefenseStyle.Location = New System.Drawing.Point(16, 33)
        Me.numDefenseStyle.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numDefenseStyle.Name = "numDefenseStyle"
        Me.numDefenseStyle.Size = New System.Drawing.Size(56, 22)
        Me.numDefenseStyle.TabIndex = 190
        Me.numDefenseStyle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rdoSubstituteAsNeeded)
        Me.GroupBox6.Controls.Add(Me.rdoSubstituteFrequently)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox6.Location = New System.Drawing.Point(240, 200)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox6.TabIndex = 194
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
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.numKey2Tm)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox7.Location = New System.Drawing.Point(128, 200)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox7.TabIndex = 195
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Key/2-Tm"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(16, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.TabIndex = 192
        Me.Label14.Text = "Rarely"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(16, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 16)
        Me.Label15.TabIndex = 191
        Me.Label15.Text = "Frequently"
        '
        'numKey2Tm
        '
        Me.numKey2Tm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numKey2Tm.Location = New System.Drawing.Point(16, 33)
        Me.numKey2Tm.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numKey2Tm.Name = "numKey2Tm"
        Me.numKey2Tm.Size = New System.Drawing.Size(56, 22)
        Me.numKey2Tm.TabIndex = 190
        Me.numKey2Tm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rdoPreventRarely)
        Me.GroupBox8.Controls.Add(Me.rdoPreventEndOfHalf)
        Me.GroupBox8.Controls.Add(Me.rdoPreventFrequently)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox8.Location = New System.Drawing.Point(352, 200)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox8.TabIndex = 196
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Use Prevent Def"
        '
        'rdoPreventRarely
        '
        Me.rdoPreventRarely.ForeColor = System.Drawing.Color.Black
        Me.rdoPreventRarely.Location = New System.Drawing.Point(8, 56)
        Me.rdoPreventRarely.Name = "rdoPreventRarely"
        Me.rdoPreventRarely.Size = New System.Drawing.Size(88, 16)
        Me.rdoPreventRarely.TabIndex = 3
        Me.rdoPreventRarely.Text = "Rarely"
        '
        'rdoPreventEndOfHalf
        '
        Me.rdoPreventEndOfHalf.ForeColor = System.Drawing.Color.Black
        Me.rdoPreventEndOfHalf.Location = New System.Drawing.Point(8, 36)
        Me.rdoPreventEndOfHalf.Name = "rdoPreventEndOfHalf"
        Me.rdoPreventEndOfHalf.Size = New System.Drawing.Size(88, 16)
        Me.rdoPreventEndOfHalf.TabIndex = 2
        Me.rdoPreventEndOfHalf.Text = "End of Half"
        '
        'rdoPreventFrequently
        '
        Me.rdoPreventFrequently.ForeColor = System.Drawing.Color.Black
        Me.rdoPreventFrequently.Location = New System.Drawing.Point(8, 16)
        Me.rdoPreventFrequently.Name = "rdoPreventFrequently"
        Me.rdoPreventFrequently.Size = New System.Drawing.Size(88, 16)
        Me.rdoPreventFrequently.TabIndex = 1
        Me.rdoPreventFrequently.Text = "Frequently"
        '
        'lblCoachName
        '
        Me.lblCoachName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoachName.Location = New System.Drawing.Point(16, 24)
        Me.lblCoachName.Name = "lblCoachName"
        Me.lblCoachName.Size = New System.Drawing.Size(192, 16)
        Me.lblCoachName.TabIndex = 197
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Football7\Help\help_org.chm"
        '
        'frmCoachOldDef1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1028, 725)
        Me.Controls.Add(Me.lblCoachName)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cboDefaultDef)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.Firebrick
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmCoachOldDef1"
        Me.ShowInTaskbar = False
        Me.Text = "frmCoachOldDef1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.numPassDefAhead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPassDefBehind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPassDefClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.numShortDefAhead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShortDefBehind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShortDefClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numCovPrevent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCovCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCovMan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCovZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.numDefenseStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.numKey2Tm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
