' Loads player data from a comma-delimited file into parallel checked lists, one list per column,
' and appends the rows the user ticks as new records in the player file. OpenCSVShort adds a
' formatted display line to List1 for each row, and adds the row's value to each column list whose
' checkbox is on, so index J means the same row in every list. The checkboxes control both which
' fields are read and how the lists are read back later. A box ticked after loading leaves its
' list empty, so transfer writes a space for that column. A loaded column whose box is later
' unticked is skipped the same way. mnuTransfer_Click builds the shared Player structure from the
' lists, writes it after the last record in the player file, and then stores the season text in
' League records 1 to 5.
Option Strict Off
Option Explicit On
Partial Public Class frmNameImporter
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Ticks every row of List1 and, for each column list whose checkbox is on, the same row. The
    ''' Count &gt; J test keeps a list from raising an out-of-range error when it is empty because
    ''' its box was ticked after loading.
    ''' </summary>
    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        Dim J As Integer
        For J = 0 To List1.Items.Count - 1
            List1.SetItemChecked(J, True)
            If chkUniform.Checked = True AndAlso List6.Items.Count > J Then
                List6.SetItemChecked(J, True)
            End If
            If chkLastName.Checked = True AndAlso List4.Items.Count > J Then
                List4.SetItemChecked(J, True)
            End If
            If chkFirstName.Checked = True AndAlso List2.Items.Count > J Then
                List2.SetItemChecked(J, True)
            End If
            If chkPosition.Checked = True AndAlso List3.Items.Count > J Then
                List3.SetItemChecked(J, True)
            End If
            ' List8 follows chkPosition because OpenCSVShort adds one blank to List8 for each
            ' position it reads, which keeps List8 the same length as List3.
            If chkPosition.Checked = True AndAlso List8.Items.Count > J Then
                List8.SetItemChecked(J, True)
            End If
            If chkBirth.Checked = True AndAlso List7.Items.Count > J Then
                List7.SetItemChecked(J, True)
            End If
            If chkNFL.Checked = True AndAlso List5.Items.Count > J Then
                List5.SetItemChecked(J, True)
            End If
            ' OpenCSVShort clears List9 and adds nothing to it, and it turns chkInjury off on each
            ' row, so after a load this branch finds no items.
            If chkInjury.Checked = True AndAlso List9.Items.Count > J Then
                List9.SetItemChecked(J, True)
            End If
        Next J
    End Sub

    ''' <summary>
    ''' Every list whose column is ticked and was loaded is cleared row by row. The loop is bounded
    ''' by List1's count, which matches each list that was filled.
    ''' </summary>
    Private Sub mnuSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectNone.Click
        Dim J As Integer
        For J = 0 To List1.Items.Count - 1
            ' Only the columns that were read have items, as in Select All.
            List1.SetItemChecked(J, False)
            If chkFirstName.Checked = True AndAlso List2.Items.Count > J Then List2.SetItemChecked(J, False)
            If chkPosition.Checked = True AndAlso List3.Items.Count > J Then List3.SetItemChecked(J, False)
            If chkLastName.Checked = True AndAlso List4.Items.Count > J Then List4.SetItemChecked(J, False)
            If chkNFL.Checked = True AndAlso List5.Items.Count > J Then List5.SetItemChecked(J, False)
            If chkUniform.Checked = True AndAlso List6.Items.Count > J Then List6.SetItemChecked(J, False)
            If chkBirth.Checked = True AndAlso List7.Items.Count > J Then List7.SetItemChecked(J, False)
            If chkPosition.Checked = True AndAlso List8.Items.Count > J Then List8.SetItemChecked(J, False)
            If chkInjury.Checked = True AndAlso List9.Items.Count > J Then List9.SetItemChecked(J, False)
        Next J
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then fills the shared Player structure from the column lists for each
    ''' ticked row of List1 and appends it to the player file. Afterwards it reads League records 1
    ''' to 5, stores the season from txtSeason in each one and writes it back, and then sets
    ''' PlayerCurrentRecord back to 1.
    ''' </summary>
    Private Sub mnuTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransfer.Click
        Dim AB As Integer
        Dim Response As Short
        Dim J As Integer
        Response = MsgBox("Are you sure you want to transfer these selected names into file " & PlayerFile & "?", MsgBoxStyle.YesNo, "Transfer Selected Names")
        ' 7 is the value MsgBox returns for No, so choosing No writes nothing.
        If Response = 7 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        For J = 0 To List1.Items.Count - 1
            ' Index J names the same player in every list, because OpenCSVShort adds one item per
            ' row to each list whose column is checked. A list for an unchecked column stays
            ' empty, also when its box is ticked after loading, so it is only read when its
            ' checkbox is on and it holds the row.
            If List1.GetItemChecked(J) = True Then
                If chkLastName.Checked = True AndAlso List4.Items.Count > J Then
                    Player.LastName = CType(List4.Items(J), String)
                Else
                    Player.LastName = " "
                End If
                If chkFirstName.Checked = True AndAlso List2.Items.Count > J Then
                    Player.FirstName = CType(List2.Items(J), String)
                Else
                    Player.FirstName = " "
                End If
                If chkPosition.Checked = True AndAlso List3.Items.Count > J Then
                    Player.Position1 = CType(List3.Items(J), String)
                    ' List8 is read under the List3 guard because OpenCSVShort fills the two lists
                    ' together. List8 holds a blank for each row, so Position2 comes out as a
                    ' space.
                    Player.Position2 = CType(List8.Items(J), String)
                Else
                    Player.Position1 = " "
                    Player.Position2 = " "
                End If
                If chkNFL.Checked = True AndAlso List5.Items.Count > J Then
                    Player.NFLTeam = CType(List5.Items(J), String)
                Else
                    Player.NFLTeam = " "
                End If
                Player.Position3 = " "
                If chkBirth.Checked = True AndAlso List7.Items.Count > J Then
                    ' List7 holds a number, the season minus the birth field, so it is turned into
                    ' text here. Season 2005 and birth 1980 give "25".
                    Player.Age = CType(List7.Items(J), String)
                Else
                    Player.Age = " "
                End If
                Player.Injury = " "
                If chkInjury.Checked = True AndAlso List9.Items.Count > J Then
                    Player.Injury = CType(List9.Items(J), String)
                Else
                    Player.Injury = " "
                End If
                ' Player is one shared structure that is reused for every row. The rating, return,
                ' kicking and status fields are therefore set on each pass, so values left from
                ' the previous record are not written with this one.
                Player.RatingA(0) = 0
                Player.RatingB(0) = 0
                Player.RatingC(0) = 0
                Player.RatingD(0) = 0
                Player.RatingE(0) = 0
                Player.RatingX(0) = 0
                Player.RatingA(2) = 0
                Player.RatingA(3) = 0
                Player.RatingA(4) = 0
                Player.RatingA(5) = 0
                Player.RatingA(6) = 0
                Player.RatingA(7) = 0
                Player.RatingA(8) = 0
                Player.RatingA(9) = 0
                Player.RatingA(10) = 0
                Player.RatingA(11) = 0
                Player.RatingA(12) = 0
                Player.RatingB(2) = 0
                Player.RatingB(3) = 0
                Player.RatingB(4) = 0
                Player.RatingB(5) = 0
                Player.RatingB(6) = 0
                Player.RatingB(7) = 0
                Player.RatingB(8) = 0
                Player.RatingB(9) = 0
                Player.RatingB(10) = 0
                Player.RatingB(11) = 0
                Player.RatingB(12) = 0
                Player.RatingC(2) = 0
                Player.RatingC(3) = 0
                Player.RatingC(4) = 0
                Player.RatingC(5) = 0
                Player.RatingC(6) = 0
                Player.RatingC(7) = 0
                Player.RatingC(8) = 0
                Player.RatingC(9) = 0
                Player.RatingC(10) = 0
                Player.RatingC(11) = 0
                Player.RatingC(12) = 0
                Player.RatingD(2) = 0
                Player.RatingD(3) = 0
                Player.RatingD(4) = 0
                Player.RatingD(5) = 0
                Player.RatingD(6) = 0
                Player.RatingD(7) = 0
                Player.RatingD(8) = 0
                Player.RatingD(9) = 0
                Player.RatingD(10) = 0
                Player.RatingD(11) = 0
                Player.RatingD(12) = 0
                Player.RatingE(2) = 0
                Player.RatingE(3) = 0
                Player.RatingE(4) = 0
                Player.RatingE(5) = 0
                Player.RatingE(6) = 0
                Player.RatingE(7) = 0
                Player.RatingE(8) = 0
                Player.RatingE(9) = 0
                Player.RatingE(10) = 0
                Player.RatingE(11) = 0
                Player.RatingE(12) = 0
                Player.KRRating = " "
                Player.KRLetter = " "
                Player.KRLong = " "
                Player.PRRating = " "
                Player.PRLetter = " "
                Player.PRLong = " "
                Player.PRFairCatch = " "
                Player.KCRating = " "
                Player.KCLetter = " "
                Player.PCRating = " "
                Player.PCLetter = " "
                Player.RetLetter = " "
                Player.RetLong = " "
                Player.Audible = " "
                Player.Interception = " "
                Player.Fumble = " "
                Player.Fatigue = " "
                ' Each new player starts with status "A" in all five league slots.
                Player.League1Status = "A"
                Player.League2Status = "A"
                Player.League3Status = "A"
                Player.League4Status = "A"
                Player.League5Status = "A"
                Player.LongFreq = " "
                Player.Draft = " "
                Player.CardLink = " "
                Player.CodeNumber = " "
                Player.Nickname = " "
                If chkUniform.Checked = True AndAlso List6.Items.Count > J Then
                    Player.Uniform = CType(List6.Items(J), String)
                Else
                    Player.Uniform = " "
                End If
                ' The record goes after the current last one. With 40 records in the file, three
                ' ticked rows are written as records 41, 42 and 43.
                PlayerLastRecord = PlayerLastRecord + 1
                PlayerCurrentRecord = PlayerLastRecord
                FilePut(PlayerNum, Player, PlayerCurrentRecord)
            End If
        Next J
        ' Each League record is read first, so only Season changes when the record is written
        ' back.
        For AB = 1 To 5
            FileGet(LeagueNum, League, AB)
            League.Season = txtSeason.Text.Trim()
            FilePut(LeagueNum, League, AB)
        Next AB
        Me.Cursor = Cursors.Default
        PlayerCurrentRecord = 1
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so GetItemChecked still returns the old
    ''' state. False here means the row is being checked now. The row acted on is the selected row,
    ''' not e.Index. Lists of columns that were not loaded are empty and are left alone.
    ''' </summary>
    Private Sub List1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles List1.ItemCheck
        ' With no row selected there is nothing to mirror. Only Lists 2 to 7 are updated here;
        ' List8 and List9 keep their marks.
        If List1.SelectedIndex = -1 Then Exit Sub
        If List1.GetItemChecked(List1.SelectedIndex) = False Then
            If List2.Items.Count > List1.SelectedIndex Then List2.SetItemChecked(List1.SelectedIndex, True)
            If List3.Items.Count > List1.SelectedIndex Then List3.SetItemChecked(List1.SelectedIndex, True)
            If List4.Items.Count > List1.SelectedIndex Then List4.SetItemChecked(List1.SelectedIndex, True)
            If List5.Items.Count > List1.SelectedIndex Then List5.SetItemChecked(List1.SelectedIndex, True)
            If List6.Items.Count > List1.SelectedIndex Then List6.SetItemChecked(List1.SelectedIndex, True)
            If List7.Items.Count > List1.SelectedIndex Then List7.SetItemChecked(List1.SelectedIndex, True)
        Else
            If List2.Items.Count > List1.SelectedIndex Then List2.SetItemChecked(List1.SelectedIndex, False)
            If List3.Items.Count > List1.SelectedIndex Then List3.SetItemChecked(List1.SelectedIndex, False)
            If List4.Items.Count > List1.SelectedIndex Then List4.SetItemChecked(List1.SelectedIndex, False)
            If List5.Items.Count > List1.SelectedIndex Then List5.SetItemChecked(List1.SelectedIndex, False)
            If List6.Items.Count > List1.SelectedIndex Then List6.SetItemChecked(List1.SelectedIndex, False)
            If List7.Items.Count > List1.SelectedIndex Then List7.SetItemChecked(List1.SelectedIndex, False)
        End If
    End Sub

    ''' <summary>
    ''' Each toolbar button is matched by its tooltip text and passed on to the menu item with the
    ''' same action, so the work stays in the menu handlers. Clear List empties the lists directly,
    ''' which leaves the next transfer with no rows until a file is loaded again.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Select Case e.Button.ToolTipText
            Case "Exit"
                mnuExit.PerformClick()
            Case "Open"
                mnuOpenFile.PerformClick()
            Case "Select All"
                mnuSelectAll.PerformClick()
            Case "Select None"
                mnuSelectNone.PerformClick()
            Case "Transfer"
                mnuTransfer.PerformClick()
            Case "Clear List"
                List1.Items.Clear()
                List2.Items.Clear()
                List3.Items.Clear()
                List4.Items.Clear()
                List5.Items.Clear()
                List6.Items.Clear()
                List7.Items.Clear()
                List8.Items.Clear()
        End Select
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Opens the help file whose path frmNameImporter_Load builds from the program folder.
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub frmNameImporter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The season box starts with the season stored in League, and the games box starts with
        ' Player.LeagueStats(11). Both come from whatever those shared structures hold when the
        ' form loads.
        txtSeason.Text = League.Season.Trim()
        txtGames.Text = CType(Player.LeagueStats(11), String)
        HelpProvider1.HelpNamespace = Application.StartupPath & "\help_org.chm"

    End Sub

    Private Sub mnuOpenCSVShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenCSVShort.Click
        OpenCSVShort()
    End Sub

    ''' <summary>
    ''' Reads a CSV file into the lists one row at a time. Input reads the next comma- or
    ''' line-delimited field on each call, so the ticked boxes must match the file's columns
    ''' exactly, in the order uniform, last name, first name, position, birth, team. An extra or
    ''' missing column shifts every field after it. Any read error shows a message with the row
    ''' count, and the file is still closed.
    ''' </summary>
    Public Sub OpenCSVShort()
        Dim SS1First As String
        Dim SS1Last As String

        Dim J As Short

        ' The season is needed because age is computed as the season minus the birth field. Val
        ' gives 0 for an empty or non-numeric box.
        If Val(txtSeason.Text) = 0 Then
            MsgBox("Input the season into the season text box.")
            Exit Sub
        End If

        OpenFileDialog1.InitialDirectory = FilePath
        OpenFileDialog1.Title = "Open Comma Delimitted Text File"
        OpenFileDialog1.Filter = "Comma Delimitted Files|*.CSV"
        OpenFileDialog1.FileName = "*.CSV"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            SSFile = OpenFileDialog1.FileName
            ' The dialog starts with the name "*.CSV", so these tests stop here when no real file
            ' name came back.
            If SSFile = "*.APC" Or SSFile = "" Or SSFile = vbNullString Then Exit Sub
            SSFile = OpenFileDialog1.FileName
            If SSFile = "" Or SSFile = "*.CSV" Then Exit Sub

            ' FreeFile gives an unused file number for the FileOpen, Input and FileClose calls
            ' below.
            SSNum = FreeFile()
            Dim SSUniform As String
            Dim SSPosition As String
            Dim SSAge As String
            Dim SSNFLTeam As String

            Dim LPos As String
            Try
                FileOpen(SSNum, SSFile, OpenMode.Input)
            Catch
                MsgBox("Could not open file.")
                Exit Sub
            End Try
            ' Each open starts from empty lists.
            For Each Column As ListBox In {List1, List2, List3, List4, List5, List6, List7, List8, List9}
                Column.Items.Clear()
            Next

            Try
                SS1Last = "" : SS1First = ""
                SSPosition = "" : SSNFLTeam = ""
                SSAge = "" : SSUniform = ""
                Do While EOF(SSNum) = False
                    ' J counts rows for the error message. It is a Short, so past 32767 rows the
                    ' increment overflows and ends in the Catch.
                    J = J + 1
                    If chkUniform.Checked = True Then
                        Input(SSNum, SSUniform)
                        List6.Items.Add(SSUniform)
                    End If
                    If chkLastName.Checked = True Then
                        Input(SSNum, SS1Last)
                        List4.Items.Add(SS1Last)
                    End If
                    If chkFirstName.Checked = True Then
                        Input(SSNum, SS1First)
                        List2.Items.Add(SS1First)
                    End If
                    If chkPosition.Checked = True Then
                        Input(SSNum, SSPosition)
                        LPos = Trim(SSPosition)
                        ' Position codes are grouped into broader ones using the trimmed text, so
                        ' "MLB" becomes "LB" and "FS" becomes "S". A code not listed is kept as
                        ' read, including any spaces.
                        Select Case LPos
                            Case "NT"
                                SSPosition = "DT"
                            Case "MLB", "OLB", "ILB"
                                SSPosition = "LB"
                            Case "FB", "HB"
                                SSPosition = "RB"
                            Case "H-B"
                                SSPosition = "TE"
                            Case "SS", "FS"
                                SSPosition = "S"

                        End Select
                        List3.Items.Add(SSPosition)
                        ' List8 gets a blank for each position so that it stays index-aligned with
                        ' List3.
                        List8.Items.Add(" ")
                    End If
                    If chkBirth.Checked = True Then
                        Input(SSNum, SSAge)
                        ' Age is the season minus the birth field, so season 2005 and birth 1980
                        ' add 25.
                        List7.Items.Add(Val(txtSeason.Text) - Val(SSAge))
                    End If
                    If chkNFL.Checked = True Then
                        Input(SSNum, SSNFLTeam)
                        List5.Items.Add(SSNFLTeam)
                    End If
                    ' Injury is never read from the file, so its box is turned off and transfer
                    ' gives Injury a space. The age at the end of the display line below uses Str,
                    ' which puts a space before a non-negative number. When birth is unchecked,
                    ' that part shows the season itself, because Val of "" is 0.
                    chkInjury.Checked = False
                    ' The display line pads the fields to widths of 4, 16, 16, 5 and 5 characters; a
                    ' longer field is shown whole, without padding.
                    ' A variable for an unchecked column keeps its starting value "", so it adds
                    ' only padding.
                    List1.Items.Add(SSUniform & Space(Math.Max(0, 4 - Len(SSUniform))) & SS1Last & Space(Math.Max(0, 16 - Len(SS1Last))) & SS1First & Space(Math.Max(0, 16 - Len(SS1First))) & SSPosition & Space(Math.Max(0, 5 - Len(SSPosition))) & SSNFLTeam & Space(Math.Max(0, 5 - Len(SSNFLTeam))) & Str(Val(txtSeason.Text) - Val(SSAge)))
                Loop
            Catch
                MsgBox("The CSV file you have selected is either corrupt or is not set up in the proper format.  Check the help file for more information.  Error occurred on line " & J.ToString)
            End Try

            ' The file is closed after a full read and also after a read error caught above.
            FileClose(SSNum)
        End If

    End Sub

End Class
