<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuScreens As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalary As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSchedule As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRestPlayers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCoachOld As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlayByPlay As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlayEditor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNameImporter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDraft As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlatoons As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGame As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlayGame As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlaySchedule As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGameOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGameStats As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGamePlatoons As System.Windows.Forms.MenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboSeasonFolder As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeague As System.Windows.Forms.ComboBox
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboVisitor As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboHome As System.Windows.Forms.ComboBox
    Friend WithEvents txtLeagueName As System.Windows.Forms.TextBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents txtWebAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuScreens = New System.Windows.Forms.MenuItem
        Me.mnuSalary = New System.Windows.Forms.MenuItem
        Me.mnuSchedule = New System.Windows.Forms.MenuItem
        Me.mnuRestPlayers = New System.Windows.Forms.MenuItem
        Me.mnuCoachOld = New System.Windows.Forms.MenuItem
        Me.mnuPlayByPlay = New System.Windows.Forms.MenuItem
        Me.mnuPlayEditor = New System.Windows.Forms.MenuItem
        Me.mnuNameImporter = New System.Windows.Forms.MenuItem
        Me.mnuDraft = New System.Windows.Forms.MenuItem
        Me.mnuPlatoons = New System.Windows.Forms.MenuItem
        Me.mnuGame = New System.Windows.Forms.MenuItem
        Me.mnuPlayGame = New System.Windows.Forms.MenuItem
        Me.mnuPlaySchedule = New System.Windows.Forms.MenuItem
        Me.mnuGameOptions = New System.Windows.Forms.MenuItem
        Me.mnuGameStats = New System.Windows.Forms.MenuItem
        Me.mnuGamePlatoons = New System.Windows.Forms.MenuItem
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboSeasonFolder = New System.Windows.Forms.ComboBox
        Me.cboLeague = New System.Windows.Forms.ComboBox
        Me.cboTeam = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboVisitor = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboHome = New System.Windows.Forms.ComboBox
        Me.txtLeagueName = New System.Windows.Forms.TextBox
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.txtWebAddress = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuScreens, Me.mnuGame})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'mnuScreens
        '
        Me.mnuScreens.Index = 1
        Me.mnuScreens.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSalary, Me.mnuSchedule, Me.mnuRestPlayers, Me.mnuCoachOld, Me.mnuPlayByPlay, Me.mnuPlayEditor, Me.mnuNameImporter, Me.mnuDraft, Me.mnuPlatoons})
        Me.mnuScreens.Text = "&League"
        '
        'mnuSalary
        '
        Me.mnuSalary.Index = 0
        Me.mnuSalary.Text = "&Salaries"
        '
        'mnuSchedule
        '
        Me.mnuSchedule.Index = 1
        Me.mnuSchedule.Text = "S&chedule"
        '
        'mnuRestPlayers
        '
        Me.mnuRestPlayers.Index = 2
        Me.mnuRestPlayers.Text = "&Rest Players"
        '
        'mnuCoachOld
        '
        Me.mnuCoachOld.Index = 3
        Me.mnuCoachOld.Text = "&Computer Coaches"
        '
        'mnuPlayByPlay
        '
        Me.mnuPlayByPlay.Index = 4
        Me.mnuPlayByPlay.Text = "&Play-by-Play Editor"
        '
        'mnuPlayEditor
        '
        Me.mnuPlayEditor.Index = 5
        Me.mnuPlayEditor.Text = "Play &Editor"
        '
        'mnuNameImporter
        '
        Me.mnuNameImporter.Index = 6
        Me.mnuNameImporter.Text = "&Import Players"
        '
        'mnuDraft
        '
        Me.mnuDraft.Index = 7
        Me.mnuDraft.Text = "Rosters and &Draft"
        '
        'mnuPlatoons
        '
        Me.mnuPlatoons.Index = 8
        Me.mnuPlatoons.Text = "Pla&toons"
        '
        'mnuGame
        '
        Me.mnuGame.Index = 2
        Me.mnuGame.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPlayGame, Me.mnuPlaySchedule, Me.mnuGameOptions, Me.mnuGameStats, Me.mnuGamePlatoons})
        Me.mnuGame.Text = "&Game"
        '
        'mnuPlayGame
        '
        Me.mnuPlayGame.Index = 0
        Me.mnuPlayGame.Text = "Play a &Game"
        '
        'mnuPlaySchedule
        '
        Me.mnuPlaySchedule.Index = 1
        Me.mnuPlaySchedule.Text = "Play the &Schedule"
        '
        'mnuGameOptions
        '
        Me.mnuGameOptions.Index = 2
        Me.mnuGameOptions.Text = "Game &Options"
        '
        'mnuGameStats
        '
        Me.mnuGameStats.Index = 3
        Me.mnuGameStats.Text = "Game S&tats..."
        '
        'mnuGamePlatoons
        '
        Me.mnuGamePlatoons.Index = 4
        Me.mnuGamePlatoons.Text = "Game &Platoons..."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboSeasonFolder, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboLeague, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLeagueName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSeason, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtWebAddress, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cboTeam, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cboVisitor, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.cboHome, 1, 8)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(424, 288)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Season folder"
        '
        'cboSeasonFolder
        '
        Me.cboSeasonFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSeasonFolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeasonFolder.Name = "cboSeasonFolder"
        Me.cboSeasonFolder.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "League"
        '
        'cboLeague
        '
        Me.cboLeague.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboLeague.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeague.Name = "cboLeague"
        Me.cboLeague.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "League name"
        '
        'txtLeagueName
        '
        Me.txtLeagueName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLeagueName.MaxLength = 10
        Me.txtLeagueName.Name = "txtLeagueName"
        Me.txtLeagueName.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Season"
        '
        'txtSeason
        '
        Me.txtSeason.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSeason.MaxLength = 4
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Download site"
        '
        'txtWebAddress
        '
        Me.txtWebAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWebAddress.MaxLength = 35
        Me.txtWebAddress.Name = "txtWebAddress"
        Me.txtWebAddress.TabIndex = 5
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Current team"
        '
        'cboTeam
        '
        Me.cboTeam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Visitor"
        '
        'cboVisitor
        '
        Me.cboVisitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboVisitor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVisitor.Name = "cboVisitor"
        Me.cboVisitor.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Home"
        '
        'cboHome
        '
        Me.cboHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboHome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHome.Name = "cboHome"
        Me.cboHome.TabIndex = 9
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 288)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Football League"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
