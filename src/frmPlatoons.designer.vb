Partial Class frmPlatoons
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboSwitch As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtTeamInitials As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnSpecialTmsTklFill As System.Windows.Forms.Button
    Friend WithEvents btnAutoFillSubs As System.Windows.Forms.Button
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents btnCheckAll As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents tbTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportStartersCSV As System.Windows.Forms.MenuItem
    Friend WithEvents btnForwardAll As System.Windows.Forms.Button
    Public Sub New()
        MyBase.New()

        PlayerUsed = New Short(10) {}
        P = New String(10) {}
        StatsNumber = New Short(300) {}
        StatsFound = New Boolean(300) {}
        Used = New Integer(100) {}

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextPlatoonsNumbers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextPlatoonsPositions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRosterTeam As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRosterAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportPlatoons As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents lblCurrentTeam As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents lblPlatoon0 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents lblPlatoon1 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon2 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon3 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon4 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon5 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon6 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon7 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon8 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon9 As System.Windows.Forms.Label
End Class
