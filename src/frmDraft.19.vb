Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes txt1 to the file the user confirms in SaveFileDialog1; Cancel writes nothing.
    ''' </summary>
    Private Sub SaveText(ByVal FileName As String, ByVal Filter As String)
        ' The file number comes from FreeFile, so it cannot clash with the random-access files
        ' left open by the main window.
        Dim FN As Short
        ' This only proposes a name; the user may pick another file.
        SaveFileDialog1.FileName = FileName
        SaveFileDialog1.Filter = Filter
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FN = FreeFile()
        ' OpenMode.Output creates the file or empties an existing one before Print writes to it.
        FileOpen(FN, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Write)
        Print(FN, txt1.Text)
        FileClose(FN)
    End Sub

    Private Sub mnuCSVRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCSVRoster.Click
        ' The team is read again so the initials in the file name come from the stored record.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' The shared txt is cleared so the output holds only this team's rows.
        txt = ""
        PrepareRosterCSV(TeamCurrentRecord)
        txt1.Text = txt
        ' For example, league 2 and initials "ABC" give ROST2ABC.CSV in the season folder.
        SaveText(FilePath & "ROST" & LTrim(LeagueCurrentRecord) & Trim(Team.TeamInitials) & ".CSV", "CSV|*.CSV")
    End Sub

    Private Sub mnuCSVRosterAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCSVRosterAll.Click
        Dim i As Short
        txt = ""
        ' A league's team file has 56 records, one progress step for each.
        ProgressBar1.Maximum = 56
        For i = 1 To 56
            ProgressBar1.Value = i
            ' Each call adds one roster to txt, so all 56 rosters end up in a single file.
            PrepareRosterCSV(i)
        Next
        ProgressBar1.Value = 0
        txt1.Text = txt
        SaveText(FilePath & "ROST" & LTrim(LeagueCurrentRecord) & "ALL.CSV", "CSV|*.CSV")
        ' The current team is put back into the shared Team record after the run over all 56.
        FileGet(TeamNum, Team, TeamCurrentRecord)
    End Sub

    ' The position filter lists the pool and the top five anew.
    Private Sub combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo2.SelectedIndexChanged
        ShowPlayers()
        ShowTop5()
    End Sub

    ''' <summary>
    ''' The player's status in the current league: "A" is free, "N" signed.
    ''' </summary>
    Private Function LeagueStatus() As String
        ' The status fields are trimmed so the comparisons with "A" work on the padded fields.
        Return Trim(Choose(LeagueCurrentRecord, Player.League1Status, Player.League2Status, Player.League3Status, Player.League4Status, Player.League5Status))
    End Function

    Private Function PlayerRowHTML(ByVal Team As String) As String
        ' The Team parameter hides the global Team record here. Element 0 of each rating array is
        ' the rating itself, and the columns follow the order of PlayerHeadHTML.
        Return "<tr>" & Td(Player.LastName.Trim & " " & Player.FirstName.Trim, 0) & Td(Player.Position1, 0) & Td(Player.Position2, 0) & _
            Td(Player.Age, 0) & Td(Player.RatingX(0).ToString, 0) & Td(Player.RatingA(0).ToString, 0) & Td(Player.RatingB(0).ToString, 0) & _
            Td(Player.RatingC(0).ToString, 0) & Td(Player.RatingD(0).ToString, 0) & Td(Player.RatingE(0).ToString, 0) & _
            Td(Player.NFLTeam, 0) & Td(Team, 0) & "</tr>" & vbCrLf
    End Function

    Private Function PlayerHeadHTML(ByVal Last As String) As String
        ' Last is the heading of the final column, either "Team" or "Rookie".
        Return "<tr>" & Th("Name", 0, 0) & Th("Pos 1", 0, 0) & Th("Pos 2", 0, 0) & Th("Age", 0, 0) & Th("x", 0, 0) & Th("A", 0, 0) & _
            Th("B", 0, 0) & Th("C", 0, 0) & Th("D", 0, 0) & Th("E", 0, 0) & Th("Pro", 0, 0) & Th(Last, 0, 0) & "</tr>" & vbCrLf
    End Function

    Private Sub mnuHTMLAllPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHTMLAllPlayers.Click
        Dim i, x As Short
        ' This takes the four characters before FilePath's closing backslash; for a folder "S987\"
        ' with Len L, Mid starts at L-4 and gives "S987".
        Dim FYear As String = Mid(FilePath, Len(FilePath) - 4, 4)
        ' TeamOf is indexed by player record number. An entry that no roster fills stays Nothing,
        ' which VB compares equal to "", so that player is printed as "Free Agent".
        Dim TeamOf(PlayerLastRecord) As String
        ' Each player's team in this league, from the 56 rosters.
        For i = 1 To 56
            FileGet(TeamNum, Team, i)
            For x = 1 To 100
                ' Only record numbers from 1 to PlayerLastRecord are stored; a player listed on
                ' two rosters keeps the later team's initials.
                If Team.Players(x) > 0 And Team.Players(x) <= PlayerLastRecord Then TeamOf(Team.Players(x)) = Trim(Team.TeamInitials)
            Next
        Next
        txt = "<html><head><title>" & League.LeagueName.Trim & " Players " & FYear & "</title></head>" & vbCrLf
        txt &= "<body><font face='Arial'><h2 align=center>" & League.LeagueName.Trim & " Players " & FYear & "</h2>" & vbCrLf
        txt &= "<table>" & vbCrLf & PlayerHeadHTML("Team")
        ProgressBar1.Maximum = PlayerLastRecord
        For i = 1 To PlayerLastRecord
            ProgressBar1.Value = i
            FileGet(PlayerNum, Player, i)
            txt &= PlayerRowHTML(If(TeamOf(i) = "", "Free Agent", TeamOf(i)))
        Next
        txt &= "</table></font></body></html>"
        ProgressBar1.Value = 0
        ' The loop left team 56 in the shared Team record, so the current team is read back.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        txt1.Text = txt
        SaveText(FilePath & "PLAYERS" & LTrim(LeagueCurrentRecord) & ".HTM", "HTML|*.HTM")
    End Sub

    Private Sub mnuHTMLRookies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHTMLRookies.Click
        Dim i, t As Short
        ' There are fourteen positions, each with its own table; a player whose Position1 is not
        ' in this list is left out.
        Dim Positions() As String = {"QB", "RB", "WR", "TE", "T", "G", "C", "DE", "DT", "LB", "CB", "S", "P", "K"}
        Dim FYear As String = Mid(FilePath, Len(FilePath) - 4, 4)
        txt = "<html><head><title>" & League.LeagueName.Trim & " Rookies and Free Agents " & FYear & "</title></head>" & vbCrLf
        txt &= "<body><font face='Arial'><h2 align=center>" & League.LeagueName.Trim & " Rookies and Free Agents " & FYear & "</h2>" & vbCrLf
        ProgressBar1.Maximum = Positions.Length
        For t = 0 To Positions.Length - 1
            ProgressBar1.Value = t + 1
            txt &= "<h3>" & Positions(t) & "</h3><table>" & vbCrLf & PlayerHeadHTML("Rookie")
            ' The whole player file is read once per position, fourteen passes in all.
            For i = 1 To PlayerLastRecord
                FileGet(PlayerNum, Player, i)
                If LeagueStatus() = "A" And Player.Position1.Trim = Positions(t) Then
                    ' The row is marked "Rookie" when characters 7 and 8 of CodeNumber equal
                    ' TeamYear; otherwise the last cell is blank.
                    txt &= PlayerRowHTML(If(TeamYear = Mid(Player.CodeNumber, 7, 2), "Rookie", ""))
                End If
            Next
            txt &= "</table>" & vbCrLf
        Next
        txt &= "</font></body></html>"
        ProgressBar1.Value = 0
        txt1.Text = txt
        SaveText(FilePath & "ROOKFA" & LTrim(LeagueCurrentRecord) & ".HTM", "HTML|*.HTM")
    End Sub

    ''' <summary>
    ''' Signs player record Pick to team TeamRecord under AddMan's rules: the league status goes
    ''' from "A" to "N" and he takes the first free slot; a linked card (CardLink "Y", same
    ''' CodeNumber) that is still free comes with him. False when the roster is full.
    ''' </summary>
    Private Function SignPlayer(ByVal TeamRecord As Short, ByVal Pick As Short) As Boolean
        Dim x, Card As Short
        Dim HoldCode As String
        FileGet(TeamNum, Team, TeamRecord)
        FileGet(PlayerNum, Player, Pick)
        ' This finds the first empty slot from 1 to 100; when none is empty, x ends at 101.
        For x = 1 To 100
            If Team.Players(x) = 0 Then Exit For
        Next
        ' A full roster or a player who is not free returns False before anything is written.
        If x > 100 Or LeagueStatus() <> "A" Then Return False
        Select Case LeagueCurrentRecord
            Case 1
                Player.League1Status = "N"
            Case 2
                Player.League2Status = "N"
            Case 3
                Player.League3Status = "N"
            Case 4
                Player.League4Status = "N"
            Case 5
                Player.League5Status = "N"
        End Select
        ' The player's new status is written before the team record that takes him.
        FilePut(PlayerNum, Player, Pick)
        Team.Players(x) = Pick
        FilePut(TeamNum, Team, TeamRecord)
        If Trim(Player.CardLink) = "Y" Then
            HoldCode = Player.CodeNumber
            ' The scan reuses the shared Player, so after it Player no longer holds the pick.
            For Card = 1 To PlayerLastRecord
                FileGet(PlayerNum, Player, Card)
                If Card <> Pick And Player.CodeNumber = HoldCode And LeagueStatus() = "A" Then
                    ' The recursive call signs the linked card to the same team and follows any
                    ' further free card with the same code; the first card is already "N" and is
                    ' skipped. Its result is ignored.
                    SignPlayer(TeamRecord, Card)
                    Exit For
                End If
            Next
        End If
        ' This returns True even when a linked card could not be placed.
        Return True
    End Function

    Private Sub mnuRandomDraft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRandomDraft.Click
        Dim i, t As Short
        Dim Pool As New List(Of Short)
        Dim Signed As Boolean
        Randomize()
        ' Round by round each named team with room takes one free player at random, until the pool
        ' is empty or every roster is full.
        Do
            ' The pool is rebuilt from the file each round, because signings, linked cards
            ' included, change the statuses.
            Pool.Clear()
            For i = 1 To PlayerLastRecord
                FileGet(PlayerNum, Player, i)
                If LeagueStatus() = "A" Then Pool.Add(i)
            Next
            Signed = False
            For t = 1 To 56
                FileGet(TeamNum, Team, t)
                If Trim(Team.TeamName) <> "" And Pool.Count > 0 Then
                    ' Int(Rnd() * Count) gives an index from 0 to Count-1; with Count 40 and Rnd
                    ' 0.99 that is 39.
                    i = Pool(Int(Rnd() * Pool.Count))
                    ' A full roster or a pick that is no longer free returns False, and the team
                    ' takes no one this round.
                    If SignPlayer(t, i) Then
                        Signed = True
                        ' List.Remove deletes the record number i by value, not the element at
                        ' index i.
                        Pool.Remove(i)
                    End If
                End If
            Next
        Loop While Signed And Pool.Count > 0
        ' The team and pool lists are redrawn to show the new signings.
        ShowTeam()
        ShowPlayers()
    End Sub

    ' One team's .PLT file is read and written by the platoons screen; this menu hands on to it.
    Private Sub mnuExportRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportRoster.Click
        ' The platoons form is only created, not shown; PerformClick runs its export handler, and
        ' Using disposes of the form afterwards.
        Using Platoons As New frmPlatoons
            Platoons.mnuExportTeam.PerformClick()
        End Using
    End Sub

    Private Sub mnuImportRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportRoster.Click
        Using Platoons As New frmPlatoons
            Platoons.mnuImportTeam.PerformClick()
        End Using
        ' The import can change the roster and statuses, so both lists are redrawn.
        ShowTeam()
        ShowPlayers()
    End Sub
End Class
