' Ranks player records for the league chosen by LeagueCurrentRecord, shows the five best in two
' matching lists, exports the ranked players to a comma-separated text file, and can set every
' player in that league back to status "A" while emptying team rosters. RankTop5 fills the shared
' Top5 array, indexed by record number, and zeroes each player whose status in the current league
' is not "A". ShowTop5 then picks the five highest nonzero scores, stores their record numbers in
' Top5Num and reads each player from the PlayerNum file for display. Top5Num ties a row of lstTop5
' back to its record for the click handler, and ListBox3 holds the stat line the tooltip shows for
' that row, so RankTop5 must run before ShowTop5.
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scores every record from 1 to PlayerLastRecord into Top5, keeping the unfiltered score in
    ''' Top5Original, then zeroes the score of any player not "A" in the current league so ShowTop5
    ''' skips it.
    ''' </summary>
    Public Sub RankTop5()
        Dim MaxPlayers As Short

        tbProgressBar1.Maximum = PlayerLastRecord ' Progressbar value 
        tbTxt.Text = "Ranking Players"
        For MaxPlayers = 1 To PlayerLastRecord
            ' DoEvents keeps the form responsive during a long loop, but it also lets other
            ' handlers, such as the checkbox ones, run in the middle of it.
            Application.DoEvents()
            tbProgressBar1.Value = MaxPlayers
            ' Adds one dot per 100 records as a text progress cue, e.g. 350 records give three
            ' dots.
            If MaxPlayers Mod 100 = 0 Then
                tbTxt.Text += "."
            End If
            Top5(MaxPlayers) = PlayerRanker(MaxPlayers)
            ' The copy is taken before the league filter below, so Top5Original keeps scores that
            ' Top5 may set to 0.
            Top5Original(MaxPlayers) = Top5(MaxPlayers)
            ' The status is read from the shared Player variable as it stands after PlayerRanker
            ' returns; a LeagueCurrentRecord outside 1 to 5 leaves every score unfiltered.
            Select Case LeagueCurrentRecord
                Case 1
                    If Player.League1Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 2
                    If Player.League2Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 3
                    If Player.League3Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 4
                    If Player.League4Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 5
                    If Player.League5Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
            End Select


        Next MaxPlayers
        tbProgressBar1.Value = 0
        tbTxt.Clear()
    End Sub

    ''' <summary>
    ''' Keeps a descending top-five list by insertion: each positive score that matches the position
    ''' in combo2 (or "All") goes into the first slot it beats, and lower slots shift down, dropping
    ''' the old fifth.
    ''' </summary>
    Public Sub ShowTop5()
        Dim Top5Ratings(0 To 5) As Integer
        Dim Top5Sort(0 To 5) As Short
        Dim Rating As String
        Dim Rating1 As String
        Dim MaxPlayers, MaxPlayers1, Top5Free As Short

        Rating1 = ""
        lstTop5.Items.Clear()
        ListBox3.Items.Clear()


        For MaxPlayers = 1 To PlayerLastRecord
            If Top5(MaxPlayers) > 0 Then
                ' Example: with ratings 90,80,70,0,0 a score of 85 beats slot 2, so 80 and 70 move
                ' to slots 3 and 4 and 85 goes in slot 2. The strict > keeps an earlier record
                ' ahead of a later one with an equal score.
                For MaxPlayers1 = 1 To 5
                    If ((Top5Pos(MaxPlayers) = combo2.Text) Or (combo2.Text = "All")) And Top5(MaxPlayers) > 0 And Top5(MaxPlayers) > Top5Ratings(MaxPlayers1) Then
                        For Top5Free = 5 To MaxPlayers1 + 1 Step -1
                            Top5Ratings(Top5Free) = Top5Ratings(Top5Free - 1)
                            Top5Sort(Top5Free) = Top5Sort(Top5Free - 1)
                        Next Top5Free
                        Top5Ratings(MaxPlayers1) = Top5(MaxPlayers)
                        Top5Sort(MaxPlayers1) = MaxPlayers
                        Exit For
                    End If
                Next MaxPlayers1
            End If
        Next MaxPlayers

        ' Empty slots keep record number 0 and are only ever at the end, so row i of lstTop5
        ' always matches Top5Num(i + 1).
        For MaxPlayers = 1 To 5
            Top5Num(MaxPlayers) = Top5Sort(MaxPlayers)
            If Top5Sort(MaxPlayers) = 0 Then
                Continue For
            End If

            ' Loads the player by record number into the shared Player variable, replacing
            ' whatever record it held before.
            FileGet(PlayerNum, Player, Top5Sort(MaxPlayers))
            lstTop5.Items.Add(Player.FirstName.Trim & " " & Player.LastName.Trim & " " & Player.Position1)

            Rating = Player.Uniform.Trim & " " & Player.FirstName.Trim & " " & Player.LastName.Trim & " " & Player.Position1.Trim & " "

            ' Each position group gets its own stat line; a position not listed gets only number,
            ' name and position.
            Select Case Player.Position1.Trim
                Case "DT", "DE", "CB", "S", "LB", "DB"
                    Rating = Rating & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " TK-" & Player.DefStats(1).ToString & " SK-" & Player.DefStats(11).ToString & " PD-" & Player.DefStats(12).ToString & " Int-" & Player.DefStats(4).ToString
                Case "T", "G", "C"
                    Rating = Rating & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString

                ' Completion percentage is PassStats(2) / PassStats(1) * 100, e.g. 30 of 45 gives
                ' 66.7, and zero attempts show 00.0 rather than dividing by zero.
                Case "QB"
                    Rating = Rating & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString _
                                & " Att-" & Player.PassStats(1).ToString _
                                & " Pct-" & Format(If(Player.PassStats(1) = 0, 0.0, Player.PassStats(2) / Player.PassStats(1) * 100), "00.0") & "%" _
                                & " Yds-" & Player.PassStats(3).ToString _
                                & " TDs-" & Player.PassStats(4).ToString _
                                & " Ints-" & Player.PassStats(5).ToString _
                                & " Rat-" & Player.PassStats(8).ToString
                Case "RB"
                    Rating = Rating & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString _
                                & " Att-" & Player.RushStats(1).ToString _
                                & " Yds-" & Player.RushStats(2).ToString _
                                & " Avg-" & Format(If(Player.RushStats(1) = 0, 0.0, Player.RushStats(2) / Player.RushStats(1)), "0.0") _
                                & " TDs-" & Player.RushStats(4).ToString _
                                & " Rec-" & Player.RecStats(1).ToString _
                                & " Yds-" & Player.RecStats(2).ToString _
                                & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") _
                                & " TDs-" & Player.RecStats(4).ToString
                Case "WR", "TE"
                    Rating = Rating & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString _
                                & " Rec-" & Player.RecStats(1).ToString _
                                & " Yds-" & Player.RecStats(2).ToString _
                                & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") _
                                & " TDs-" & Player.RecStats(4).ToString
                Case "K"
                    Rating = Rating & "G-" & Player.GeneralStats(1).ToString _
                    & " FGM-" & (Player.KickStats(5) + Player.KickStats(7) + Player.KickStats(9) + Player.KickStats(11) + Player.KickStats(13)).ToString _
                    & " FGA-" & (Player.KickStats(6) + Player.KickStats(8) + Player.KickStats(10) + Player.KickStats(12) + Player.KickStats(14)).ToString _
                    & " Lng-" & Player.KickStats(3).ToString
                Case "P"
                    Rating = Rating & "G-" & Player.GeneralStats(1).ToString _
                    & " Punts-" & Player.PuntStats(1).ToString _
                    & " Avg-" & Format(If(Player.PuntStats(1) = 0, 0.0, Player.PuntStats(2) / Player.PuntStats(1)), "0.0")
            End Select
            ListBox3.Items.Add(Rating)
        Next MaxPlayers
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lstTop5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTop5.Click
        ' SelectedIndex is -1 when no row is selected, so the handler does nothing.
        If lstTop5.SelectedIndex + 1 < 1 Then Exit Sub
        ' Clamps the stored record number into 1 to PlayerLastRecord before ShowPlayers uses it as
        ' the starting record.
        StartPlayerList = Top5Num(lstTop5.SelectedIndex + 1)
        If StartPlayerList < 1 Then
            StartPlayerList = 1
        End If

        If StartPlayerList > PlayerLastRecord Then
            StartPlayerList = PlayerLastRecord
        End If
        Call ShowPlayers()
    End Sub

    ''' <summary>
    ''' Runs the same league-filtered ranking as RankTop5, without Top5Original, and builds one
    ''' "Last,First,Position,Score" line per player with a positive score.
    ''' </summary>
    Private Sub mnuTextFileRookiesWRankings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextFileRookiesWRankings.Click

        Dim MaxPlayers As Short
        Dim TextFileName As String
        Dim ValFree As Integer
        Dim PrintData As String = " "
        tbProgressBar1.Maximum = PlayerLastRecord ' Progressbar value 
        tbTxt.Text = "Ranking Players"
        For MaxPlayers = 1 To PlayerLastRecord
            Application.DoEvents()
            tbProgressBar1.Value = MaxPlayers
            If MaxPlayers Mod 100 = 0 Then
                tbTxt.Text += "."
            End If
            Top5(MaxPlayers) = PlayerRanker(MaxPlayers)
            Select Case LeagueCurrentRecord
                Case 1
                    If Player.League1Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 2
                    If Player.League2Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 3
                    If Player.League3Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 4
                    If Player.League4Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
                Case 5
                    If Player.League5Status = "A" Then
                    Else
                        Top5(MaxPlayers) = 0
                    End If
            End Select

            If Top5(MaxPlayers) > 0 Then
                PrintData = PrintData & Player.LastName.Trim & "," & Player.FirstName.Trim & "," & Player.Position1.Trim & "," & Top5(MaxPlayers).ToString & vbCrLf
            End If

        Next MaxPlayers
        tbProgressBar1.Value = 0
        tbTxt.Clear()

        ' Default name is FilePath, "ROOKRNK", the league number and "Comma.TXT", e.g. league 2
        ' gives ROOKRNK2Comma.TXT.
        TextFileName = FilePath & "ROOKRNK" & LTrim(LeagueCurrentRecord) & "Comma.TXT"

        If ValFree <> 0 Then FileClose(ValFree)
        ValFree = FreeFile()

        ' The text goes into txt1 before the dialog opens, so it stays on screen even if the save
        ' is cancelled.
        txt1.Text = PrintData
        SaveFileDialog1.FileName = TextFileName
        SaveFileDialog1.Filter = "TXT|*.TXT"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            tbTxt.Text = "Saving file..."
            TextFileName = SaveFileDialog1.FileName
            ' Output mode creates the file or overwrites an existing one, and the handle from
            ' FreeFile is closed right after the single Print.
            FileOpen(ValFree, TextFileName, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
            Print(ValFree, txt1.Text)
            FileClose(ValFree)
        End If


        ProgressBar1.Value = 0

        Cursor = System.Windows.Forms.Cursors.Default
        tbTxt.Clear()
    End Sub

    ''' <summary>
    ''' The tooltip shows ListBox1's item at the row under the pointer in List1; checking ListBox1's
    ''' count keeps the index in range when the two lists differ in length.
    ''' </summary>
    Private Sub List1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List1.MouseMove
        If TypeOf sender Is ListBox Then
            Dim lst As ListBox = CType(sender, ListBox)
            Dim pnt As Point = New Point(e.X, e.Y)
            Dim itemIndex As Integer = lst.IndexFromPoint(pnt)
            If itemIndex >= 0 AndAlso itemIndex < ListBox1.Items.Count Then _
               ToolTip1.SetToolTip(lst, ListBox1.Items(itemIndex).ToString)
        End If

    End Sub

    Private Sub List2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List2.MouseMove
        If TypeOf sender Is ListBox Then
            Dim lst As ListBox = CType(sender, ListBox)
            Dim pnt As Point = New Point(e.X, e.Y)
            Dim itemIndex As Integer = lst.IndexFromPoint(pnt)
            If itemIndex >= 0 AndAlso itemIndex < ListBox2.Items.Count Then _
               ToolTip1.SetToolTip(lst, ListBox2.Items(itemIndex).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Shows the ListBox3 stat line that ShowTop5 added at the same index as the hovered player
    ''' name.
    ''' </summary>
    Private Sub lstTop5_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstTop5.MouseMove
        If TypeOf sender Is ListBox Then
            Dim lst As ListBox = CType(sender, ListBox)
            Dim pnt As Point = New Point(e.X, e.Y)
            Dim itemIndex As Integer = lst.IndexFromPoint(pnt)
            If itemIndex >= 0 AndAlso itemIndex < ListBox3.Items.Count Then _
               ToolTip1.SetToolTip(lst, ListBox3.Items(itemIndex).ToString)
        End If
    End Sub

    Private Sub chkAge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAge.CheckedChanged
        ' Ranking has to be rebuilt before ShowTop5, since ShowTop5 only reads Top5.
        Call RankTop5()
        Call ShowTop5()

    End Sub

    Private Sub chkInjury_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInjury.CheckedChanged
        Call RankTop5()
        Call ShowTop5()
    End Sub

    ''' <summary>
    ''' After confirmation, writes status "A" for the current league into every player record, which
    ''' is the status RankTop5 keeps, so all of them become rankable again.
    ''' </summary>
    Private Sub mnuReleaseAllPlayersLeague_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReleaseAllPlayersLeague.Click
        Dim A As String
        Dim MaxPlayers As Short


        A = MsgBox("Are you sure you want release all the players in the league?", MsgBoxStyle.YesNo, "Release Players?")

        If A = vbNo Then Exit Sub
        ProgressBar1.Maximum = PlayerLastRecord
        Cursor = Cursors.WaitCursor
        For MaxPlayers = 1 To PlayerLastRecord
            Application.DoEvents()
            ProgressBar1.Value = MaxPlayers
            ' Each record is read, changed in memory and written back to the same record number,
            ' so only the current league's status field changes.
            FileGet(PlayerNum, Player, MaxPlayers)

            Select Case LeagueCurrentRecord
                Case 1
                    Player.League1Status = "A"
                Case 2
                    Player.League2Status = "A"
                Case 3
                    Player.League3Status = "A"
                Case 4
                    Player.League4Status = "A"
                Case 5
                    Player.League5Status = "A"
            End Select
            FilePut(PlayerNum, Player, MaxPlayers)
        Next MaxPlayers
        ' The league's rosters are emptied too, as the AutoPlace option does.
        For MaxPlayers = 1 To 56
            ' Team records 1 to 56 are each read, their 100 roster slots reset to the element
            ' type's default, and written back in place.
            FileGet(TeamNum, Team, MaxPlayers)
            For Slot As Short = 1 To 100
                Team.Players(Slot) = Nothing
            Next Slot
            FilePut(TeamNum, Team, MaxPlayers)
        Next MaxPlayers
        ' Both views are refreshed from the files just written.
        Call ShowTeam()
        Call ShowPlayers()

        ProgressBar1.Value = 0
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
