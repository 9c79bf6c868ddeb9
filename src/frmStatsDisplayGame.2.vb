Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatsDisplayGame))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrintSetup = New System.Windows.Forms.MenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuStatsLog = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuTeamStats = New System.Windows.Forms.MenuItem()
        Me.mnuRushing = New System.Windows.Forms.MenuItem()
        Me.mnuReceiving = New System.Windows.Forms.MenuItem()
        Me.mnuPassing = New System.Windows.Forms.MenuItem()
        Me.mnuPunting = New System.Windows.Forms.MenuItem()
        Me.mnuKicking = New System.Windows.Forms.MenuItem()
        Me.mnuReturns = New System.Windows.Forms.MenuItem()
        Me.mnuPlayCalls = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.mnuMatchupsOffense = New System.Windows.Forms.MenuItem()
        Me.mnuMatchupsDefense = New System.Windows.Forms.MenuItem()
        Me.mnuGameReport = New System.Windows.Forms.MenuItem()
        Me.mnuResultNumbers = New System.Windows.Forms.MenuItem()
        Me.mnuStacks = New System.Windows.Forms.MenuItem()
        Me.mnuDownDistance = New System.Windows.Forms.MenuItem()
        Me.mnuInjuries = New System.Windows.Forms.MenuItem()
        Me.txtStats = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVisitor = New System.Windows.Forms.Label()
        Me.txtHome = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.txtStats2 = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbBtnExit = New System.Windows.Forms.ToolStripButton()
        Me.tbBtnPrint = New System.Windows.Forms.ToolStripButton()
        Me.tbBtnPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.tbBtnBox = New System.Windows.Forms.ToolStripButton()
        Me.tbBtnLog = New System.Windows.Forms.ToolStripButton()
        Me.lblVisit = New System.Windows.Forms.ToolStripTextBox()
        Me.lblVScore = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.lblHome = New System.Windows.Forms.ToolStripTextBox()
        Me.lblHScore = New System.Windows.Forms.ToolStripTextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblInfo = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.mnuStatsLog, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrint, Me.mnuPrintSetup, Me.mnuPrintPreview, Me.MenuItem3, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 0
        Me.mnuPrint.Text = "&Print"
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Index = 1
        Me.mnuPrintSetup.Text = "Print &Setup"
        Me.mnuPrintSetup.Visible = False
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Index = 2
        Me.mnuPrintPreview.Text = "Print Pre&view"
        Me.mnuPrintPreview.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "E&xit"
        '
        'mnuStatsLog
        '
        Me.mnuStatsLog.Index = 1
        Me.mnuStatsLog.Text = "&Log"
        Me.mnuStatsLog.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTeamStats, Me.mnuRushing, Me.mnuReceiving, Me.mnuPassing, Me.mnuPunting, Me.mnuKicking, Me.mnuReturns, Me.mnuPlayCalls, Me.MenuItem13, Me.mnuGameReport, Me.mnuResultNumbers, Me.mnuStacks, Me.mnuDownDistance, Me.mnuInjuries})
        Me.MenuItem4.Text = "&Breakdowns"
        Me.MenuItem4.Visible = False
        '
        'mnuTeamStats
        '
        Me.mnuTeamStats.Index = 0
        Me.mnuTeamStats.Text = "&Team"
        '
        'mnuRushing
        '
        Me.mnuRushing.Index = 1
        Me.mnuRushing.Text = "&Rushing"
        '
        'mnuReceiving
        '
        Me.mnuReceiving.Index = 2
        Me.mnuReceiving.Text = "Re&ceiving"
        '
        'mnuPassing
        '
        Me.mnuPassing.Index = 3
        Me.mnuPassing.Text = "&Passing"
        '
        'mnuPunting
        '
        Me.mnuPunting.Index = 4
        Me.mnuPunting.Text = "P&unting"
        '
        'mnuKicking
        '
        Me.mnuKicking.Index = 5
        Me.mnuKicking.Text = "&Kicking"
        '
        'mnuReturns
        '
        Me.mnuReturns.Index = 6
        Me.mnuReturns.Text = "Re&turns"
        '
        'mnuPlayCalls
        '
        Me.mnuPlayCalls.Index = 7
        Me.mnuPlayCalls.Text = "&Play Calls"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 8
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMatchupsOffense, Me.mnuMatchupsDefense})
        Me.MenuItem13.Text = "&Matchups"
        '
        'mnuMatchupsOffense
        '
        Me.mnuMatchupsOffense.Index = 0
        Me.mnuMatchupsOffense.Text = "&Offense"
        '
        'mnuMatchupsDefense
        '
        Me.mnuMatchupsDefense.Index = 1
        Me.mnuMatchupsDefense.Text = "&Defense"
        '
        'mnuGameReport
        '
        Me.mnuGameReport.Index = 9
        Me.mnuGameReport.Text = "&Game Report"
        '
        'mnuResultNumbers
        '
        Me.mnuResultNumbers.Index = 10
        Me.mnuResultNumbers.Text = "Result Numbers"
        '
        'mnuStacks
        '
        Me.mnuStacks.Index = 11
        Me.mnuStacks.Text = "Stacks"
        '
        'mnuDownDistance
        '
        Me.mnuDownDistance.Index = 12
        Me.mnuDownDistance.Text = "Down Distance"
        '
        'mnuInjuries
        '
        Me.mnuInjuries.Index = 13
        Me.mnuInjuries.Text = "&Injuries"
        '
        'txtStats
        '
        Me.txtStats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStats.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStats.Location = New System.Drawing.Point(0, 0)
        Me.txtStats.Multiline = True
        Me.txtStats.Name = "txtStats"
        Me.txtStats.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStats.Size = New System.Drawing.Size(1028, 725)
        Me.txtStats.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(384, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 34)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "vs."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVisitor
        '
        Me.txtVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVisitor.Location = New System.Drawing.Point(39, 70)
        Me.txtVisitor.Name = "txtVisitor"
        Me.txtVisitor.Size = New System.Drawing.Size(332, 35)
        Me.txtVisitor.TabIndex = 4
        Me.txtVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHome
        '
        Me.txtHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHome.Location = New System.Drawing.Point(461, 70)
        Me.txtHome.Name = "txtHome"
        Me.txtHome.Size = New System.Drawing.Size(332, 35)
        Me.txtHome.TabIndex = 5
        Me.txtHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'txtStats2
        '
        Me.txtStats2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStats2.Font = New System.Drawing.Font("Courier New", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStats2.Location = New System.Drawing.Point(0, 0)
        Me.txtStats2.Multiline = True
        Me.txtStats2.Name = "txtStats2"
        Me.txtStats2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStats2.Size = New System.Drawing.Size(1028, 725)
        Me.txtStats2.TabIndex = 6
        Me.txtStats2.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1028, 725)
        Me.WebBrowser1.TabIndex = 8
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnExit, Me.tbBtnPrintPreview, Me.tbBtnPrint, Me.tbBtnBox, Me.tbBtnLog, Me.lblVisit, Me.lblVScore, Me.ToolStripTextBox3, Me.lblHome, Me.lblHScore, Me.ProgressBar1, Me.lblInfo})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1028, 39)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbBtnExit
        '
        Me.tbBtnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnExit.Image = CType(resources.GetObject("tbBtnExit.Image"), System.Drawing.Image)
        Me.tbBtnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnExit.Name = "tbBtnExit"
        Me.tbBtnExit.Size = New System.Drawing.Size(23, 36)
        Me.tbBtnExit.Text = "Exit"
        '
        'tbBtnPrint
        '
        Me.tbBtnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnPrint.Image = CType(resources.GetObject("tbBtnPrint.Image"), System.Drawing.Image)
        Me.tbBtnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnPrint.Name = "tbBtnPrint"
        Me.tbBtnPrint.Size = New System.Drawing.Size(23, 36)
        Me.tbBtnPrint.Text = "Print"
        '
        'tbBtnPrintPreview
        '
        Me.tbBtnPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbBtnPrintPreview.Image = CType(resources.GetObject("tbBtnPrintPreview.Image"), System.Drawing.Image)
        Me.tbBtnPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnPrintPreview.Name = "tbBtnPrintPreview"
        Me.tbBtnPrintPreview.Size = New System.Drawing.Size(23, 36)
        Me.tbBtnPrintPreview.Text = "ToolStripButton3"
        Me.tbBtnPrintPreview.Visible = False
        '
        'tbBtnBox
        '
        Me.tbBtnBox.BackColor = System.Drawing.Color.Gold
        Me.tbBtnBox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbBtnBox.[Image] = CType(resources.GetObject("tbBtnBox.Image"), System.Drawing.Image)
        Me.tbBtnBox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnBox.Name = "tbBtnBox"
        Me.tbBtnBox.Size = New System.Drawing.Size(45, 36)
        Me.tbBtnBox.Text = "Box"
        Me.tbBtnBox.ToolTipText = "Box Score"
        '
        'tbBtnLog
        '
        Me.tbBtnLog.BackColor = System.Drawing.Color.Gold
        Me.tbBtnLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbBtnLog.[Image] = CType(resources.GetObject("tbBtnLog.Image"), System.Drawing.Image)
        Me.tbBtnLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbBtnLog.Name = "tbBtnLog"
        Me.tbBtnLog.Size = New System.Drawing.Size(46, 36)
        Me.tbBtnLog.Text = "Log"
        '
        'lblVisit
        '
        Me.lblVisit.BackColor = System.Drawing.SystemColors.Control
        Me.lblVisit.Name = "lblVisit"
        Me.lblVisit.Size = New System.Drawing.Size(160, 39)
        '
        'lblVScore
        '
        Me.lblVScore.BackColor = System.Drawing.SystemColors.Control
        Me.lblVScore.Name = "lblVScore"
        Me.lblVScore.Size = New System.Drawing.Size(40, 39)
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripTextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(40, 39)
        Me.ToolStripTextBox3.Text = "Vs."
        Me.ToolStripTextBox3.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHome
        '
        Me.lblHome.BackColor = System.Drawing.SystemColors.Control
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(160, 39)
        '
        'lblHScore
        '
        Me.lblHScore.BackColor = System.Drawing.SystemColors.Control
        Me.lblHScore.Name = "lblHScore"
        Me.lblHScore.Size = New System.Drawing.Size(40, 39)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Green
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(160, 36)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'lblInfo
        '
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(0, 36)
        '
        'frmStatsDisplayGame
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.ClientSize = New System.Drawing.Size(1028, 725)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.txtStats2)
        Me.Controls.Add(Me.txtStats)
        Me.Controls.Add(Me.txtHome)
        Me.Controls.Add(Me.txtVisitor)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmStatsDisplayGame"
        Me.ShowInTaskbar = False
        Me.Text = "Game Stats Display"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' File &gt; Exit closes only this display window through the form's normal Close, so the usual
    ''' closing events still run.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each step here runs in order, so an exception from the file load, a colour lookup or a
    ''' missing node stops everything after it. The team labels or player names are then left
    ''' unfilled.
    ''' </summary>
    Private Sub frmStatsDisplayGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is found in the application's startup folder, not the current directory.
        HelpProvider1.HelpNamespace = Application.StartupPath & "\help_org.chm"

        'fill form
        txtStats.Width = Me.Width - 50
        ' Both text boxes are docked to fill the form, so the docking layout can replace these
        ' explicit sizes when the form lays out.
        txtStats.Height = Me.Height - 200

        ' The hidden second box is given the same size as the first, so either one covers the same
        ' area when shown.
        txtStats2.Width = Me.Width - 50
        txtStats2.Height = Me.Height - 200


        ' The file must load before any team or player node is read. Load throws if the file is
        ' missing or is not well-formed XML.
        xmlStats.Load(StatsBritero.StatsFile)

        ' The first TEAMDATA is the visitor and the second is the home team. The visitor takes
        ' KOLOR2 as its background and KOLOR as its text, while the home label uses them the other
        ' way round. FromHtml accepts "#RRGGBB" or a named colour, and throws on anything else.
        txtVisitor.BackColor = System.Drawing.ColorTranslator.FromHtml(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/KOLOR2").InnerText.Trim)
        txtVisitor.ForeColor = System.Drawing.ColorTranslator.FromHtml(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/KOLOR").InnerText.Trim)
        ' Leading and trailing spaces are trimmed, so padded names in the file still centre
        ' properly in the label.
        txtVisitor.Text = xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/TEAMNAME").InnerText.Trim

        txtHome.BackColor = System.Drawing.ColorTranslator.FromHtml(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/KOLOR").InnerText.Trim)
        txtHome.ForeColor = System.Drawing.ColorTranslator.FromHtml(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/KOLOR2").InnerText.Trim)
        txtHome.Text = xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/TEAMNAME").InnerText.Trim

        ' A Short is enough, because the counter only runs from 1 to 200.
        Dim iPlayer As Short
        ' XPath positions start at 1, so this loop reads PLAYER[1] through PLAYER[200]. If the
        ' file has fewer than 200 players, SelectSingleNode returns Nothing and reading InnerText
        ' throws. Each name is first and last joined by a dot, so "Joe" and "Smith" give
        ' "Joe.Smith".
        For iPlayer = 1 To 200
            ' Each pass runs two XPath queries from the document root. PlayerNames must therefore
            ' accept index 200, or the last pass throws.
            PlayerNames(iPlayer) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iPlayer & "]/FIRST_NAME").InnerText.Trim & "." & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iPlayer & "]/LAST_NAME").InnerText.Trim
        Next
        ' Slot 0 has no matching PLAYER node, so it is set to an empty string after the loop fills
        ' slots 1 to 200.
        PlayerNames(0) = ""


    End Sub

    Private Sub mnuTeamStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTeamStats.Click
        ' Previous output is cleared before the team report is built.
        txtStats.Text = ""
        ' The call starts only after the old text is cleared, so the new report does not mix with
        ' earlier output.
        Call TeamStatsX()
    End Sub
End Class
