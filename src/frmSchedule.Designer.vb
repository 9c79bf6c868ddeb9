<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchedule
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchedule))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.lblLeague = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.List2 = New System.Windows.Forms.CheckedListBox
        Me.btnVisitor = New System.Windows.Forms.Button
        Me.btnHome = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.lblVisitor = New System.Windows.Forms.Label
        Me.lblHome = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.numPlayThrough = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdFileEnd = New System.Windows.Forms.Button
        Me.cmdFileBegin = New System.Windows.Forms.Button
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.lblRecord = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnSelectedTeam = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        CType(Me.numPlayThrough, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.MenuItem2})
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp})
        Me.MenuItem2.Text = "&Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp.Text = "&Help"
        '
        'lblLeague
        '
        Me.lblLeague.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeague.ForeColor = System.Drawing.Color.Firebrick
        Me.lblLeague.Location = New System.Drawing.Point(16, 16)
        Me.lblLeague.Name = "lblLeague"
        Me.lblLeague.Size = New System.Drawing.Size(232, 24)
        Me.lblLeague.TabIndex = 0
        '
        'List1
        '
        Me.List1.ColumnWidth = 140
        Me.List1.Location = New System.Drawing.Point(24, 80)
        Me.List1.MultiColumn = True
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(296, 368)
        Me.List1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Teams"
        '
        'List2
        '
        Me.List2.Location = New System.Drawing.Point(341, 80)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(280, 364)
        Me.List2.TabIndex = 3
        '
        'btnVisitor
        '
        Me.btnVisitor.Location = New System.Drawing.Point(29, 469)
        Me.btnVisitor.Name = "btnVisitor"
        Me.btnVisitor.Size = New System.Drawing.Size(64, 32)
        Me.btnVisitor.TabIndex = 4
        Me.btnVisitor.Text = "Visitor"
        '
        'btnHome
        '
        Me.btnHome.Location = New System.Drawing.Point(101, 469)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(64, 32)
        Me.btnHome.TabIndex = 5
        Me.btnHome.Text = "Home"
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(173, 469)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(64, 32)
        Me.btnAccept.TabIndex = 6
        Me.btnAccept.Text = "Accept"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(245, 469)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(64, 32)
        Me.btnRemove.TabIndex = 7
        Me.btnRemove.Text = "Remove"
        '
        'lblVisitor
        '
        Me.lblVisitor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVisitor.Location = New System.Drawing.Point(77, 501)
        Me.lblVisitor.Name = "lblVisitor"
        Me.lblVisitor.Size = New System.Drawing.Size(192, 16)
        Me.lblVisitor.TabIndex = 8
        '
        'lblHome
        '
        Me.lblHome.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblHome.Location = New System.Drawing.Point(77, 549)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(192, 16)
        Me.lblHome.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(141, 525)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "vs"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'numPlayThrough
        '
        Me.numPlayThrough.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPlayThrough.Location = New System.Drawing.Point(536, 32)
        Me.numPlayThrough.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numPlayThrough.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPlayThrough.Name = "numPlayThrough"
        Me.numPlayThrough.Size = New System.Drawing.Size(56, 20)
        Me.numPlayThrough.TabIndex = 12
        Me.numPlayThrough.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPlayThrough.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(424, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Play through Week:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdFileEnd
        '
        Me.cmdFileEnd.Image = CType(resources.GetObject("cmdFileEnd.Image"), System.Drawing.Image)
        Me.cmdFileEnd.Location = New System.Drawing.Point(392, 16)
        Me.cmdFileEnd.Name = "cmdFileEnd"
        Me.cmdFileEnd.Size = New System.Drawing.Size(24, 24)
        Me.cmdFileEnd.TabIndex = 174
        '
        'cmdFileBegin
        '
        Me.cmdFileBegin.Image = CType(resources.GetObject("cmdFileBegin.Image"), System.Drawing.Image)
        Me.cmdFileBegin.Location = New System.Drawing.Point(272, 16)
        Me.cmdFileBegin.Name = "cmdFileBegin"
        Me.cmdFileBegin.Size = New System.Drawing.Size(24, 24)
        Me.cmdFileBegin.TabIndex = 173
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Location = New System.Drawing.Point(272, 40)
        Me.HScrollBar1.Maximum = 20
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(144, 16)
        Me.HScrollBar1.TabIndex = 172
        Me.HScrollBar1.Value = 1
        '
        'cmdNext
        '
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.Location = New System.Drawing.Point(368, 16)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(24, 23)
        Me.cmdNext.TabIndex = 171
        '
        'cmdPrev
        '
        Me.cmdPrev.Image = CType(resources.GetObject("cmdPrev.Image"), System.Drawing.Image)
        Me.cmdPrev.Location = New System.Drawing.Point(296, 16)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(24, 23)
        Me.cmdPrev.TabIndex = 170
        '
        'lblRecord
        '
        Me.lblRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecord.ForeColor = System.Drawing.Color.Red
        Me.lblRecord.Location = New System.Drawing.Point(320, 16)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(48, 23)
        Me.lblRecord.TabIndex = 169
        Me.lblRecord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(341, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 16)
        Me.Label3.TabIndex = 175
        Me.Label3.Text = "Games to be Played"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Football7\Help\help_org.chm"
        '
        'btnSelectedTeam
        '
        Me.btnSelectedTeam.Location = New System.Drawing.Point(501, 533)
        Me.btnSelectedTeam.Name = "btnSelectedTeam"
        Me.btnSelectedTeam.Size = New System.Drawing.Size(75, 32)
        Me.btnSelectedTeam.TabIndex = 178
        Me.btnSelectedTeam.Text = "Selected Team"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(341, 460)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 179
        Me.Label5.Text = "For THIS Week:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(341, 517)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 16)
        Me.Label6.TabIndex = 180
        Me.Label6.Text = "For ALL Weeks:"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(421, 477)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 32)
        Me.Button2.TabIndex = 182
        Me.Button2.Text = "Select None"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(341, 477)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 32)
        Me.Button1.TabIndex = 181
        Me.Button1.Text = "Select All"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(421, 533)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 32)
        Me.Button3.TabIndex = 184
        Me.Button3.Text = "Select None"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(341, 533)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 32)
        Me.Button4.TabIndex = 183
        Me.Button4.Text = "Select All"
        '
        'frmSchedule
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1028, 725)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnSelectedTeam)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdFileEnd)
        Me.Controls.Add(Me.cmdFileBegin)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.lblRecord)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numPlayThrough)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblHome)
        Me.Controls.Add(Me.lblVisitor)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnHome)
        Me.Controls.Add(Me.btnVisitor)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.lblLeague)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmSchedule"
        Me.ShowInTaskbar = False
        Me.Text = "Schedule Editor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.numPlayThrough, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents lblLeague As System.Windows.Forms.Label
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVisitor As System.Windows.Forms.Button
    Friend WithEvents btnHome As System.Windows.Forms.Button
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents lblVisitor As System.Windows.Forms.Label
    Friend WithEvents lblHome As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents List2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents numPlayThrough As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdFileEnd As System.Windows.Forms.Button
    Friend WithEvents cmdFileBegin As System.Windows.Forms.Button
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents lblRecord As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnSelectedTeam As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
