<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlatoonsGame
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblCurrentTeamNumber As System.Windows.Forms.Label
    Friend WithEvents btnForward10 As System.Windows.Forms.Button
    Friend WithEvents btnForward9 As System.Windows.Forms.Button
    Friend WithEvents btnForward8 As System.Windows.Forms.Button
    Friend WithEvents btnForward7 As System.Windows.Forms.Button
    Friend WithEvents btnForward6 As System.Windows.Forms.Button
    Friend WithEvents btnForward5 As System.Windows.Forms.Button
    Friend WithEvents btnForward4 As System.Windows.Forms.Button
    Friend WithEvents btnForward3 As System.Windows.Forms.Button
    Friend WithEvents btnForward2 As System.Windows.Forms.Button
    Friend WithEvents btnForward1 As System.Windows.Forms.Button
    Friend WithEvents lblTotals As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon As System.Windows.Forms.Label
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon10 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon9 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon8 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon7 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon6 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon5 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon4 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon3 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon2 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon1 As System.Windows.Forms.Label
    Friend WithEvents lblPlatoon0 As System.Windows.Forms.Label
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblCurrentTeam As System.Windows.Forms.Label
    Friend WithEvents lblPos0 As System.Windows.Forms.Label
    Friend WithEvents lblPos1 As System.Windows.Forms.Label
    Friend WithEvents lblPos2 As System.Windows.Forms.Label
    Friend WithEvents lblPos3 As System.Windows.Forms.Label
    Friend WithEvents lblPos4 As System.Windows.Forms.Label
    Friend WithEvents lblPos6 As System.Windows.Forms.Label
    Friend WithEvents lblPos7 As System.Windows.Forms.Label
    Friend WithEvents lblPos8 As System.Windows.Forms.Label
    Friend WithEvents lblPos9 As System.Windows.Forms.Label
    Friend WithEvents lblPos10 As System.Windows.Forms.Label
    Friend WithEvents lblPos5 As System.Windows.Forms.Label
    Friend WithEvents cboPlatoons As System.Windows.Forms.ComboBox
    Friend WithEvents btnForward0 As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picHelmet As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlatoonsGame))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblCurrentTeamNumber = New System.Windows.Forms.Label
        Me.picHelmet = New System.Windows.Forms.PictureBox
        Me.btnForward10 = New System.Windows.Forms.Button
        Me.btnForward9 = New System.Windows.Forms.Button
        Me.btnForward8 = New System.Windows.Forms.Button
        Me.btnForward7 = New System.Windows.Forms.Button
        Me.btnForward6 = New System.Windows.Forms.Button
        Me.btnForward5 = New System.Windows.Forms.Button
        Me.btnForward4 = New System.Windows.Forms.Button
        Me.btnForward3 = New System.Windows.Forms.Button
        Me.btnForward2 = New System.Windows.Forms.Button
        Me.btnForward1 = New System.Windows.Forms.Button
        Me.btnForward0 = New System.Windows.Forms.Button
        Me.lblTotals = New System.Windows.Forms.Label
        Me.lblPlatoon = New System.Windows.Forms.Label
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPlatoon10 = New System.Windows.Forms.Label
        Me.lblPlatoon9 = New System.Windows.Forms.Label
        Me.lblPlatoon8 = New System.Windows.Forms.Label
        Me.lblPlatoon7 = New System.Windows.Forms.Label
        Me.lblPlatoon6 = New System.Windows.Forms.Label
        Me.lblPlatoon5 = New System.Windows.Forms.Label
        Me.lblPlatoon4 = New System.Windows.Forms.Label
        Me.lblPlatoon3 = New System.Windows.Forms.Label
        Me.lblPlatoon2 = New System.Windows.Forms.Label
        Me.lblPlatoon1 = New System.Windows.Forms.Label
        Me.lblPlatoon0 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblCurrentTeam = New System.Windows.Forms.Label
        Me.lblPos0 = New System.Windows.Forms.Label
        Me.lblPos1 = New System.Windows.Forms.Label
        Me.lblPos2 = New System.Windows.Forms.Label
        Me.lblPos3 = New System.Windows.Forms.Label
        Me.lblPos4 = New System.Windows.Forms.Label
        Me.lblPos5 = New System.Windows.Forms.Label
        Me.lblPos6 = New System.Windows.Forms.Label
        Me.lblPos7 = New System.Windows.Forms.Label
        Me.lblPos8 = New System.Windows.Forms.Label
        Me.lblPos9 = New System.Windows.Forms.Label
        Me.lblPos10 = New System.Windows.Forms.Label
        Me.cboPlatoons = New System.Windows.Forms.ComboBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        CType(Me.picHelmet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Football7\Help\help_org.chm"
        '
        'lblCurrentTeamNumber
        '
        Me.lblCurrentTeamNumber.Location = New System.Drawing.Point(752, 96)
        Me.lblCurrentTeamNumber.Name = "lblCurrentTeamNumber"
        Me.lblCurrentTeamNumber.Size = New System.Drawing.Size(24, 24)
        Me.lblCurrentTeamNumber.TabIndex = 148
        Me.lblCurrentTeamNumber.Visible = False
        '
        'picHelmet
        '
        Me.picHelmet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picHelmet.Location = New System.Drawing.Point(3, 3)
        Me.picHelmet.Name = "picHelmet"
        Me.picHelmet.Size = New System.Drawing.Size(98, 83)
        Me.picHelmet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHelmet.TabIndex = 147
        Me.picHelmet.TabStop = False
        '
        'btnForward10
        '
        Me.btnForward10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward10.Image = CType(resources.GetObject("btnForward10.Image"), System.Drawing.Image)
        Me.btnForward10.Location = New System.Drawing.Point(3, 435)
        Me.btnForward10.Name = "btnForward10"
        Me.btnForward10.Size = New System.Drawing.Size(36, 31)
        Me.btnForward10.TabIndex = 145
        '
        'btnForward9
        '
        Me.btnForward9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward9.Image = CType(resources.GetObject("btnForward9.Image"), System.Drawing.Image)
        Me.btnForward9.Location = New System.Drawing.Point(3, 399)
        Me.btnForward9.Name = "btnForward9"
        Me.btnForward9.Size = New System.Drawing.Size(36, 30)
        Me.btnForward9.TabIndex = 144
        '
        'btnForward8
        '
        Me.btnForward8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward8.Image = CType(resources.GetObject("btnForward8.Image"), System.Drawing.Image)
        Me.btnForward8.Location = New System.Drawing.Point(3, 363)
        Me.btnForward8.Name = "btnForward8"
        Me.btnForward8.Size = New System.Drawing.Size(36, 30)
        Me.btnForward8.TabIndex = 143
        '
        'btnForward7
        '
        Me.btnForward7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward7.Image = CType(resources.GetObject("btnForward7.Image"), System.Drawing.Image)
        Me.btnForward7.Location = New System.Drawing.Point(3, 327)
        Me.btnForward7.Name = "btnForward7"
        Me.btnForward7.Size = New System.Drawing.Size(36, 30)
        Me.btnForward7.TabIndex = 142
        '
        'btnForward6
        '
        Me.btnForward6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward6.Image = CType(resources.GetObject("btnForward6.Image"), System.Drawing.Image)
        Me.btnForward6.Location = New System.Drawing.Point(3, 291)
        Me.btnForward6.Name = "btnForward6"
        Me.btnForward6.Size = New System.Drawing.Size(36, 30)
        Me.btnForward6.TabIndex = 141
        '
        'btnForward5
        '
        Me.btnForward5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward5.Image = CType(resources.GetObject("btnForward5.Image"), System.Drawing.Image)
        Me.btnForward5.Location = New System.Drawing.Point(3, 255)
        Me.btnForward5.Name = "btnForward5"
        Me.btnForward5.Size = New System.Drawing.Size(36, 30)
        Me.btnForward5.TabIndex = 140
        '
        'btnForward4
        '
        Me.btnForward4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward4.Image = CType(resources.GetObject("btnForward4.Image"), System.Drawing.Image)
        Me.btnForward4.Location = New System.Drawing.Point(3, 219)
        Me.btnForward4.Name = "btnForward4"
        Me.btnForward4.Size = New System.Drawing.Size(36, 30)
        Me.btnForward4.TabIndex = 139
        '
        'btnForward3
        '
        Me.btnForward3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward3.Image = CType(resources.GetObject("btnForward3.Image"), System.Drawing.Image)
        Me.btnForward3.Location = New System.Drawing.Point(3, 183)
        Me.btnForward3.Name = "btnForward3"
        Me.btnForward3.Size = New System.Drawing.Size(36, 30)
        Me.btnForward3.TabIndex = 138
        '
        'btnForward2
        '
        Me.btnForward2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward2.Image = CType(resources.GetObject("btnForward2.Image"), System.Drawing.Image)
        Me.btnForward2.Location = New System.Drawing.Point(3, 147)
        Me.btnForward2.Name = "btnForward2"
        Me.btnForward2.Size = New System.Drawing.Size(36, 30)
        Me.btnForward2.TabIndex = 137
        '
        'btnForward1
        '
        Me.btnForward1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward1.Image = CType(resources.GetObject("btnForward1.Image"), System.Drawing.Image)
        Me.btnForward1.Location = New System.Drawing.Point(3, 111)
        Me.btnForward1.Name = "btnForward1"
        Me.btnForward1.Size = New System.Drawing.Size(36, 30)
        Me.btnForward1.TabIndex = 136
        '
        'btnForward0
        '
        Me.btnForward0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnForward0.Image = CType(resources.GetObject("btnForward0.Image"), System.Drawing.Image)
        Me.btnForward0.Location = New System.Drawing.Point(3, 75)
        Me.btnForward0.Name = "btnForward0"
        Me.btnForward0.Size = New System.Drawing.Size(36, 30)
        Me.btnForward0.TabIndex = 135
        '
        'lblTotals
        '
        Me.lblTotals.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotals.Location = New System.Drawing.Point(504, 368)
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Size = New System.Drawing.Size(376, 16)
        Me.lblTotals.TabIndex = 124
        '
        'lblPlatoon
        '
        Me.lblPlatoon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblPlatoon, 3)
        Me.lblPlatoon.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPlatoon.Location = New System.Drawing.Point(3, 0)
        Me.lblPlatoon.Name = "lblPlatoon"
        Me.lblPlatoon.Size = New System.Drawing.Size(473, 36)
        Me.lblPlatoon.TabIndex = 97
        '
        'btnDisplay
        '
        Me.btnDisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnDisplay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnDisplay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisplay.Location = New System.Drawing.Point(370, 3)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(106, 54)
        Me.btnDisplay.TabIndex = 96
        Me.btnDisplay.Text = "&Display"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(45, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(431, 36)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Pos    Name           Pos   x  A  B  C  D  E  Inj"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPlatoon10
        '
        Me.lblPlatoon10.AllowDrop = True
        Me.lblPlatoon10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon10.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon10.Location = New System.Drawing.Point(97, 432)
        Me.lblPlatoon10.Name = "lblPlatoon10"
        Me.lblPlatoon10.Size = New System.Drawing.Size(379, 37)
        Me.lblPlatoon10.TabIndex = 91
        '
        'lblPlatoon9
        '
        Me.lblPlatoon9.AllowDrop = True
        Me.lblPlatoon9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon9.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon9.Location = New System.Drawing.Point(97, 396)
        Me.lblPlatoon9.Name = "lblPlatoon9"
        Me.lblPlatoon9.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon9.TabIndex = 90
        '
        'lblPlatoon8
        '
        Me.lblPlatoon8.AllowDrop = True
        Me.lblPlatoon8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon8.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon8.Location = New System.Drawing.Point(97, 360)
        Me.lblPlatoon8.Name = "lblPlatoon8"
        Me.lblPlatoon8.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon8.TabIndex = 89
        '
        'lblPlatoon7
        '
        Me.lblPlatoon7.AllowDrop = True
        Me.lblPlatoon7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon7.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon7.Location = New System.Drawing.Point(97, 324)
        Me.lblPlatoon7.Name = "lblPlatoon7"
        Me.lblPlatoon7.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon7.TabIndex = 88
        '
        'lblPlatoon6
        '
        Me.lblPlatoon6.AllowDrop = True
        Me.lblPlatoon6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon6.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon6.Location = New System.Drawing.Point(97, 288)
        Me.lblPlatoon6.Name = "lblPlatoon6"
        Me.lblPlatoon6.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon6.TabIndex = 87
        '
        'lblPlatoon5
        '
        Me.lblPlatoon5.AllowDrop = True
        Me.lblPlatoon5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon5.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon5.Location = New System.Drawing.Point(97, 252)
        Me.lblPlatoon5.Name = "lblPlatoon5"
        Me.lblPlatoon5.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon5.TabIndex = 86
        '
        'lblPlatoon4
        '
        Me.lblPlatoon4.AllowDrop = True
        Me.lblPlatoon4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon4.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon4.Location = New System.Drawing.Point(97, 216)
        Me.lblPlatoon4.Name = "lblPlatoon4"
        Me.lblPlatoon4.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon4.TabIndex = 85
        '
        'lblPlatoon3
        '
        Me.lblPlatoon3.AllowDrop = True
        Me.lblPlatoon3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon3.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon3.Location = New System.Drawing.Point(97, 180)
        Me.lblPlatoon3.Name = "lblPlatoon3"
        Me.lblPlatoon3.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon3.TabIndex = 84
        '
        'lblPlatoon2
        '
        Me.lblPlatoon2.AllowDrop = True
        Me.lblPlatoon2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon2.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon2.Location = New System.Drawing.Point(97, 144)
        Me.lblPlatoon2.Name = "lblPlatoon2"
        Me.lblPlatoon2.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon2.TabIndex = 83
        '
        'lblPlatoon1
        '
        Me.lblPlatoon1.AllowDrop = True
        Me.lblPlatoon1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon1.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon1.Location = New System.Drawing.Point(97, 108)
        Me.lblPlatoon1.Name = "lblPlatoon1"
        Me.lblPlatoon1.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon1.TabIndex = 82
        '
        'lblPlatoon0
        '
        Me.lblPlatoon0.AllowDrop = True
        Me.lblPlatoon0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlatoon0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPlatoon0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlatoon0.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatoon0.Location = New System.Drawing.Point(97, 72)
        Me.lblPlatoon0.Name = "lblPlatoon0"
        Me.lblPlatoon0.Size = New System.Drawing.Size(379, 36)
        Me.lblPlatoon0.TabIndex = 81
        '
        'List1
        '
        Me.List1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List1.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(3, 49)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(471, 404)
        Me.List1.TabIndex = 80
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(471, 46)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Name           Pos   x  A  B  C  D  E  Inj"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(104, 488)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(120, 16)
        Me.ProgressBar1.TabIndex = 78
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(936, 32)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(8, 20)
        Me.Text2.TabIndex = 77
        Me.Text2.Visible = False
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.MenuItem27})
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 1
        Me.MenuItem27.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp})
        Me.MenuItem27.Text = "He&lp"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp.Text = "&Help      F1"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(920, 32)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(8, 20)
        Me.Text1.TabIndex = 76
        Me.Text1.Visible = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'lblCurrentTeam
        '
        Me.lblCurrentTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTeam.ForeColor = System.Drawing.Color.Firebrick
        Me.lblCurrentTeam.Location = New System.Drawing.Point(24, 88)
        Me.lblCurrentTeam.Name = "lblCurrentTeam"
        Me.lblCurrentTeam.Size = New System.Drawing.Size(384, 24)
        Me.lblCurrentTeam.TabIndex = 75
        '
        'lblPos0
        '
        Me.lblPos0.AllowDrop = True
        Me.lblPos0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos0.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos0.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos0.Location = New System.Drawing.Point(45, 72)
        Me.lblPos0.Name = "lblPos0"
        Me.lblPos0.Size = New System.Drawing.Size(46, 36)
        Me.lblPos0.TabIndex = 149
        '
        'lblPos1
        '
        Me.lblPos1.AllowDrop = True
        Me.lblPos1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos1.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos1.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos1.Location = New System.Drawing.Point(45, 108)
        Me.lblPos1.Name = "lblPos1"
        Me.lblPos1.Size = New System.Drawing.Size(46, 36)
        Me.lblPos1.TabIndex = 150
        '
        'lblPos2
        '
        Me.lblPos2.AllowDrop = True
        Me.lblPos2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos2.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos2.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos2.Location = New System.Drawing.Point(45, 144)
        Me.lblPos2.Name = "lblPos2"
        Me.lblPos2.Size = New System.Drawing.Size(46, 36)
        Me.lblPos2.TabIndex = 151
        '
        'lblPos3
        '
        Me.lblPos3.AllowDrop = True
        Me.lblPos3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos3.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos3.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos3.Location = New System.Drawing.Point(45, 180)
        Me.lblPos3.Name = "lblPos3"
        Me.lblPos3.Size = New System.Drawing.Size(46, 36)
        Me.lblPos3.TabIndex = 152
        '
        'lblPos4
        '
        Me.lblPos4.AllowDrop = True
        Me.lblPos4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos4.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos4.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos4.Location = New System.Drawing.Point(45, 216)
        Me.lblPos4.Name = "lblPos4"
        Me.lblPos4.Size = New System.Drawing.Size(46, 36)
        Me.lblPos4.TabIndex = 153
        '
        'lblPos5
        '
        Me.lblPos5.AllowDrop = True
        Me.lblPos5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos5.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos5.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos5.Location = New System.Drawing.Point(45, 252)
        Me.lblPos5.Name = "lblPos5"
        Me.lblPos5.Size = New System.Drawing.Size(46, 36)
        Me.lblPos5.TabIndex = 154
        '
        'lblPos6
        '
        Me.lblPos6.AllowDrop = True
        Me.lblPos6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos6.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos6.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos6.Location = New System.Drawing.Point(45, 288)
        Me.lblPos6.Name = "lblPos6"
        Me.lblPos6.Size = New System.Drawing.Size(46, 36)
        Me.lblPos6.TabIndex = 155
        '
        'lblPos7
        '
        Me.lblPos7.AllowDrop = True
        Me.lblPos7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos7.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos7.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos7.Location = New System.Drawing.Point(45, 324)
        Me.lblPos7.Name = "lblPos7"
        Me.lblPos7.Size = New System.Drawing.Size(46, 36)
        Me.lblPos7.TabIndex = 156
        '
        'lblPos8
        '
        Me.lblPos8.AllowDrop = True
        Me.lblPos8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos8.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos8.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos8.Location = New System.Drawing.Point(45, 360)
        Me.lblPos8.Name = "lblPos8"
        Me.lblPos8.Size = New System.Drawing.Size(46, 36)
        Me.lblPos8.TabIndex = 157
        '
        'lblPos9
        '
        Me.lblPos9.AllowDrop = True
        Me.lblPos9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos9.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos9.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos9.Location = New System.Drawing.Point(45, 396)
        Me.lblPos9.Name = "lblPos9"
        Me.lblPos9.Size = New System.Drawing.Size(46, 36)
        Me.lblPos9.TabIndex = 158
        '
        'lblPos10
        '
        Me.lblPos10.AllowDrop = True
        Me.lblPos10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPos10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPos10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos10.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos10.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPos10.Location = New System.Drawing.Point(45, 432)
        Me.lblPos10.Name = "lblPos10"
        Me.lblPos10.Size = New System.Drawing.Size(46, 37)
        Me.lblPos10.TabIndex = 159
        '
        'cboPlatoons
        '
        Me.cboPlatoons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cboPlatoons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlatoons.Items.AddRange(New Object() {"Platoons", "Two Back", "Short Yardage Offense", "3-WR", "4-WR", "One Back", "3-4-4", "4-3-4", "Short Yardage Defense", "Nickel", "Dime", "KO Return", "PT Return", "KO Cover", "PT Cover", "Field Goal", "Offensive Subs", "Defensive Subs", "Special Teams Subs"})
        Me.cboPlatoons.Location = New System.Drawing.Point(3, 63)
        Me.cboPlatoons.Name = "cboPlatoons"
        Me.cboPlatoons.Size = New System.Drawing.Size(361, 21)
        Me.cboPlatoons.TabIndex = 160
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblInfo.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblInfo, 2)
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Firebrick
        Me.lblInfo.Location = New System.Drawing.Point(164, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(316, 95)
        Me.lblInfo.TabIndex = 161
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
        Me.TableLayoutPanel1.Controls.Add(Me.lblInfo, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 3, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(968, 590)
        Me.TableLayoutPanel1.TabIndex = 162
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel3, 3)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.List1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 98)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel3, 5)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(477, 469)
        Me.TableLayoutPanel3.TabIndex = 163
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 3)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.768268!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.85595!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward0, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward2, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos10, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward3, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos9, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon10, 2, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward4, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon9, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos8, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon8, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward5, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon7, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos7, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon6, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward6, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon5, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos6, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon4, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward7, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon3, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos5, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward8, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos4, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon0, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward9, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos3, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.btnForward10, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos2, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos0, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPos1, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon1, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon2, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPlatoon, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(486, 98)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 13
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel2, 5)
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
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(479, 469)
        Me.TableLayoutPanel2.TabIndex = 163
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.09677!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.90322!))
        Me.TableLayoutPanel4.Controls.Add(Me.picHelmet, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(155, 89)
        Me.TableLayoutPanel4.TabIndex = 164
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel5, 3)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 112.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.cboPlatoons, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnDisplay, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(486, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 68.18182!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 31.81818!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(479, 89)
        Me.TableLayoutPanel5.TabIndex = 165
        '
        'frmPlatoonsGame
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(968, 590)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblTotals)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.lblCurrentTeam)
        Me.Controls.Add(Me.lblCurrentTeamNumber)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmPlatoonsGame"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Platoons"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picHelmet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
