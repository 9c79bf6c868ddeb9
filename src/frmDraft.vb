Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The order of steps matters. InitializeComponent must run before anything touches a control,
    ''' and the player file and PlayerLastRecord must be ready before the form is constructed,
    ''' because both the ReDim and FillAlphaOrder read them.
    ''' </summary>
    Public Sub New()
        ' Runs the Form constructor first, so the base window state exists before the designer
        ' code builds the child controls.
        MyBase.New()
        InitializeComponent()
        ' One ranking slot for each player record, read by RankTop5, PlayerRanker and ShowTop5.
        ReDim Top5(PlayerLastRecord), Top5Pos(PlayerLastRecord), Top5Num(PlayerLastRecord), Top5Original(PlayerLastRecord)
        ' Only PrintPageSettings is created here. This file assigns nothing to PrintFont or
        ' StringToPrint, so both keep their default Nothing.
        PrintPageSettings = New System.Drawing.Printing.PageSettings
        ' Runs last because it reads every player record through FileGet, so opening the form
        ' costs one full pass over the player file.
        FillAlphaOrder()
    End Sub

    ''' <summary>
    ''' The player file is kept in last-name order: AlphaOrder(1..26) holds the first record whose
    ''' last name starts with A..Z; a letter that starts no name takes the next letter's record.
    ''' </summary>
    Private Sub FillAlphaOrder()
        ' Letter serves two roles: the loop counter and the computed 1..26 index. This works
        ' because no loop that uses it is nested inside another.
        Dim i, Letter As Short
        ' Starting at PlayerLastRecord means letters after the last letter in use, such as a Z
        ' with no names, point at the final record.
        Dim NextStart As Short = PlayerLastRecord
        For Letter = 1 To 26
            ' Zero marks a letter not yet seen. AlphaOrder is not declared in this form, so any
            ' value left from an earlier call would make the first-match test below skip that
            ' letter.
            AlphaOrder(Letter) = 0
        Next
        For i = 1 To PlayerLastRecord
            ' FileGet reads record i into the shared Player structure. Record numbers start at 1,
            ' which is also why 0 can serve as the empty mark.
            FileGet(PlayerNum, Player, i)
            ' Upper-casing and then subtracting 64 from the character code maps A..Z onto 1..26.
            ' For "smith", "S" is 83, which gives 19.
            Letter = Asc(UCase(Mid(Player.LastName, 1, 1))) - 64
            ' A first character outside A..Z, such as a digit, a space or an accented letter,
            ' gives a value out of range, and that record sets no letter.
            If Letter >= 1 And Letter <= 26 Then
                ' Only the first hit is kept, so each letter holds the lowest record number whose
                ' last name starts with it, whether or not the file is sorted.
                If AlphaOrder(Letter) = 0 Then AlphaOrder(Letter) = i
            End If
        Next
        ' Walking from Z down lets an empty letter borrow from the letter after it, which is
        ' already final. Example: with 800 records, no Q or Z names, and R first at record 500, Z
        ' takes 800 and Q takes 500.
        For Letter = 26 To 1 Step -1
            If AlphaOrder(Letter) = 0 Then AlphaOrder(Letter) = NextStart
            ' NextStart is updated on every letter, filled or not, so a run of consecutive empty
            ' letters all take the same next real start.
            NextStart = AlphaOrder(Letter)
        Next
    End Sub

    ''' <summary>
    ''' Each control is declared WithEvents, so a Handles clause in this class binds to the field by
    ''' its name. Renaming or removing a field breaks those handlers at compile time. Assigning a
    ''' different control to the field moves its Handles handlers to the new control.
    ''' </summary>
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls directly, not only this form.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A MainMenu appears only once it is assigned to the form's Menu property. Its MenuItem
    ''' entries are separate objects from the ToolStrip items declared further down.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintRoster As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintAllRosters As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A VScrollBar only raises Scroll and ValueChanged events. It moves no list or control by
    ''' itself, so a handler must apply its Value.
    ''' </summary>
    Friend WithEvents VScroll1 As System.Windows.Forms.VScrollBar
    Friend WithEvents combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtStadium As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdTrade As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdDisplay As System.Windows.Forms.Button
    Friend WithEvents cmdAutoDraft As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is chosen, and SelectedItem is then Nothing, so code
    ''' reading the choice has to test for that first.
    ''' </summary>
    Friend WithEvents cboTrade As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component serves many controls. Each control's text is set through
    ''' SetToolTip on this component, not through a property of the control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblFindPlayer As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException, so code that
    ''' steps this bar must keep its count within those bounds.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdForeground As System.Windows.Forms.Button
    Friend WithEvents cmdBackground As System.Windows.Forms.Button
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a color. The Color property
    ''' then holds the choice.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The printer chosen in this dialog is written to the PrinterSettings it is given, so the same
    ''' PrintDocument must be assigned to it for the choice to reach the printout.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Printing and previewing both raise PrintPage once per page, and the handler sets
    ''' HasMorePages to True to ask for another page.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The dialog edits the settings object it is given and needs a PageSettings, PrinterSettings
    ''' or Document assigned before ShowDialog, or it throws.
    ''' </summary>
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' The preview renders whatever PrintDocument is in its Document property, so one must be
    ''' assigned before the dialog is shown.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrintSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintRosterGo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintRosterPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintRostersAllGo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintRostersAllPreview As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRoster As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRostersAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextAllPlayers As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' FileName is meaningful only when ShowDialog returns OK. A cancel leaves the earlier value in
    ''' place.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblHelmet As System.Windows.Forms.Label
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHTMLRosterTeam As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHTMLRosterAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHTMLAllPlayers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHTMLRookies As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCSVRoster As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCSVRosterAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRandomDraft As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportRoster As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExportRoster As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReleaseAllPlayers As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' As with SaveFileDialog1, FileName should be read only after ShowDialog returns OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuXMLRoster As System.Windows.Forms.MenuItem
    Friend WithEvents mnuXMLRosterAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuXMLPlayerFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDepthChartTeam As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDepthChartAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPlatoonsTeam As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintDepthChart As System.Windows.Forms.MenuItem
    Friend WithEvents btnK As System.Windows.Forms.Button
    Friend WithEvents btnP As System.Windows.Forms.Button
    Friend WithEvents btnDB As System.Windows.Forms.Button
    Friend WithEvents btnLB As System.Windows.Forms.Button
    Friend WithEvents btnDL As System.Windows.Forms.Button
    Friend WithEvents btnTE As System.Windows.Forms.Button
    Friend WithEvents btnWR As System.Windows.Forms.Button
    Friend WithEvents btnRB As System.Windows.Forms.Button
    Friend WithEvents btnQB As System.Windows.Forms.Button
    Friend WithEvents btnOL As System.Windows.Forms.Button
    Friend WithEvents btnAll As System.Windows.Forms.Button
    ''' <summary>
    ''' HelpProvider attaches help to other controls through calls such as SetHelpString and
    ''' SetShowHelp. Those controls have no fields of their own for it.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExportAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportAll As System.Windows.Forms.MenuItem
    Friend WithEvents cboCold As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrecipitation As System.Windows.Forms.ComboBox
    Friend WithEvents cboWind As System.Windows.Forms.ComboBox
    Friend WithEvents cboHot As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboTurf As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents mnuImportAllFromPlatoon As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportAllFromXML As System.Windows.Forms.MenuItem
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRookiesAlphabetical As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRookiesPosition As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRookiesDraft As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextRookiesDraftComma As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' A class-level Dim is Private to the form. Short holds -32768 to 32767, so any list position
    ''' kept in these three fields cannot go past 32767.
    ''' </summary>
    Dim StartPlayerList As Short
    Dim EndPlayerList As Short
    Dim TradePlayer As Short
    Dim txt As String
    ''' <summary>
    ''' Long is 64-bit, so this total can pass the 32-bit limit of 2,147,483,647 without overflow.
    ''' </summary>
    Dim TotalSalary As Long
    ''' <summary>
    ''' These arrays have no size and stay Nothing until they are assigned or ReDim'd. Reading an
    ''' element or Length before that throws NullReferenceException.
    ''' </summary>
    Dim Top5 As Short()
    Dim Top5Pos As String()
    Dim Top5Num As Short()
    Dim Top5Original As Short()
    ''' <summary>
    ''' PrintPageSettings and PrintFont start as Nothing. Printing code that runs before they are
    ''' assigned passes Nothing on.
    ''' </summary>
    Dim PrintPageSettings As System.Drawing.Printing.PageSettings
    Dim StringToPrint As String
    ''' <summary>
    ''' This control is declared outside the designer region but is still WithEvents, so Handles
    ''' clauses bind to it in the same way.
    ''' </summary>
    Friend WithEvents lstTop5 As System.Windows.Forms.ListBox
    Dim PrintFont As Font
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents mnuTextFileRookiesWRankings As System.Windows.Forms.MenuItem
#Region " SEASON VARIABLES "
    ''' <summary>
    ''' A #Region only folds the editor view. TeamYear is still a Private field of the form and
    ''' stays Nothing until it is assigned.
    ''' </summary>
    Dim TeamYear As String
#End Region

    ''' <summary>
    ''' ToolStrip items are separate controls from the MainMenu items above. A command offered on
    ''' both needs each item's Click handled, either by its own handler or by one handler that lists
    ''' both.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbBtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbBtnPrintRoster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbBtnPrintDepthChart As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripComboBox is a ToolStripItem, not a Control. Its ComboBox property returns the
    ''' hosted control when control members are needed.
    ''' </summary>
    Friend WithEvents cboSwitch As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' Like cboSwitch, this item hosts a real control, reached through its TextBox property, while
    ''' Text can be read on the item itself.
    ''' </summary>
    Friend WithEvents txtTeamInitials As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblCurrentTeam As System.Windows.Forms.Label
    Friend WithEvents mnuExportTeamsPLT As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExportTeamsXML As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' TextBox1, txt1, tbTxt and the String field txt are four separate members despite their
    ''' similar names.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnJ As System.Windows.Forms.Button
    Friend WithEvents btnI As System.Windows.Forms.Button
    Friend WithEvents btnH As System.Windows.Forms.Button
    Friend WithEvents btnG As System.Windows.Forms.Button
    Friend WithEvents btnF As System.Windows.Forms.Button
    Friend WithEvents btnE As System.Windows.Forms.Button
    Friend WithEvents btnD As System.Windows.Forms.Button
    Friend WithEvents btnC As System.Windows.Forms.Button
    Friend WithEvents btnB As System.Windows.Forms.Button
    Friend WithEvents btnA As System.Windows.Forms.Button
    Friend WithEvents btnZ As System.Windows.Forms.Button
    Friend WithEvents btnY As System.Windows.Forms.Button
    Friend WithEvents btnX As System.Windows.Forms.Button
    Friend WithEvents btnW As System.Windows.Forms.Button
    Friend WithEvents btnV As System.Windows.Forms.Button
    Friend WithEvents btnU As System.Windows.Forms.Button
    Friend WithEvents btnT As System.Windows.Forms.Button
    Friend WithEvents btnS As System.Windows.Forms.Button
    Friend WithEvents btnR As System.Windows.Forms.Button
    Friend WithEvents btnQ As System.Windows.Forms.Button
    ''' <summary>
    ''' The names btnK and btnP are already taken by the position buttons declared earlier. Field
    ''' names in a class must differ even when case is ignored, so this button and btnKL use other
    ''' names.
    ''' </summary>
    Friend WithEvents btnPL As System.Windows.Forms.Button
    Friend WithEvents btnO As System.Windows.Forms.Button
    Friend WithEvents btnN As System.Windows.Forms.Button
    Friend WithEvents btnM As System.Windows.Forms.Button
    Friend WithEvents btnL As System.Windows.Forms.Button
    Friend WithEvents btnKL As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A TableLayoutPanel places each child in a cell by row and column. Moving a control to
    ''' another panel changes its parent and therefore its position.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
#Region " PLAYERS "
    ''' <summary>
    ''' This is a separate control from ProgressBar1, so updating one does not move the other.
    ''' </summary>
    Friend WithEvents tbProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tbTxt As System.Windows.Forms.ToolStripTextBox
#End Region
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' A TabControl shows only the selected TabPage. Controls on a hidden page still exist and keep
    ''' their values.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including when code sets it, so a handler
    ''' also runs during programmatic updates.
    ''' </summary>
    Friend WithEvents chkAge As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkInjury As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mnuReleaseAllPlayersLeague As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
End Class
