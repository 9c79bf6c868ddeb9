' Partial draft form code that shows the current team's 100-slot roster and moves players between
' that roster and the player pool. Team and player records are read and written by record number
' with FileGet and FilePut on TeamNum and PlayerNum, and TeamCurrentRecord selects which team
' every step works on. RemoveMan releases a player, releases any linked card, compacts the roster
' and clears lineup references, then redraws through ShowTeam and ShowPlayers. A trade takes two
' steps: cmdTrade releases the player and records him in TradePlayer, then cboTrade briefly points
' TeamCurrentRecord at the chosen team, adds him through AddMan, and switches back.
Option Strict Off
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the roster list, the stat list, the stadium and condition boxes, the colors and the
    ''' helmet from the current team record, keeping List2's scroll position across the rebuild.
    ''' </summary>
    Private Sub ShowTeam()
        Dim TeamPick As String
        Dim Q As Short
        Dim R, K, Kol2, Kl12 As Integer
        Dim Annoying As String = ""
        Dim Annoying1 As String = ""
        Dim Posit, Posit2, Posit3 As String
        Dim Top As Short

        Top = List2.TopIndex
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' A team with a blank name leaves every control showing what it held before.
        If Trim(Team.TeamName) = "" Then
            Exit Sub
        End If
        List2.Visible = True
        List2.Items.Clear()
        ListBox2.Items.Clear()
        ' Every slot adds a List2 row at index Q - 1, even when empty, so row index plus one is
        ' the roster slot that RemoveMan reads; ListBox2 only gets rows for filled slots, so its
        ' rows do not line up with slots.
        For Q = 1 To 100
            ' An id of zero, or one beyond PlayerLastRecord, is shown as an empty slot.
            If Team.Players(Q) <> 0 And Team.Players(Q) <= PlayerLastRecord Then
                FileGet(PlayerNum, Player, Team.Players(Q))
                Posit = "Y"
            Else
                Posit = "N"
            End If
            If Posit = "Y" Then
                ' Str adds a leading space for positive numbers, so the padding gives both widths
                ' four characters: 7 becomes " 7  " and 42 becomes " 42 ".
                If Q < 10 Then
                    Posit2 = Str(Q) & "  "
                Else
                    Posit2 = Str(Q) & " "
                End If
                Posit2 = Posit2 & Trim(Player.LastName) & ", " & Trim(Player.FirstName)
                ' Number and name are cut to 18 characters, and the padding below pushes the
                ' position columns out to character 21.
                If Len(Posit2) > 18 Then Posit2 = Mid(Posit2, 1, 18)
                Annoying = Player.Position1.Trim & TheStuff.Spc(Player.Position1.Trim, 3)

                ' A SecondaryPosition from this offensive and kicking list is shown first;
                ' otherwise Position2 is used when its first character is neither NUL nor a space,
                ' and otherwise the column is left blank.
                Select Case Player.SecondaryPosition.Trim
                    Case "P", "K", "QB", "WR", "TE", "RB", "OL"
                        Annoying1 = Player.SecondaryPosition.Trim & TheStuff.Spc(Player.SecondaryPosition.Trim, 3)
                    Case Else
                        If Asc(Mid(Player.Position2, 1, 1)) <> 0 And Asc(Mid(Player.Position2, 1, 1)) <> 32 Then
                            Annoying1 = Player.Position2.Trim & TheStuff.Spc(Player.Position2.Trim, 3)
                        Else
                            Annoying1 = Space(3)
                        End If
                End Select
                ' After the name field come the primary position, the secondary position, the six
                ' ratings at index 0 and the injury value.
                Posit2 = Posit2 & Space(20 - Len(Posit2)) & Annoying & Annoying1 & Player.RatingX(0).ToString & TheStuff.Spc(Player.RatingX(0).ToString, 3) & Player.RatingA(0).ToString & TheStuff.Spc(Player.RatingA(0).ToString, 3) & Player.RatingB(0).ToString & TheStuff.Spc(Player.RatingB(0).ToString, 3) & Player.RatingC(0).ToString & TheStuff.Spc(Player.RatingC(0).ToString, 3) & Player.RatingD(0).ToString & TheStuff.Spc(Player.RatingD(0).ToString, 3) & Player.RatingE(0).ToString & TheStuff.Spc(Player.RatingE(0).ToString, 3) & Player.Injury

                Posit3 = Player.Uniform.Trim & " " & Player.FirstName.Trim & " " & Player.LastName.Trim & " " & Player.Position1.Trim & " "

                ' The stat summary depends on the primary position; a position not listed here
                ' gets only uniform, name and position.
                Select Case Player.Position1.Trim
                    Case "DT", "DE", "CB", "S", "LB", "DB"
                        Posit3 = Posit3 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " TK-" & Player.DefStats(1).ToString & " SK-" & Player.DefStats(11).ToString & " PD-" & Player.DefStats(12).ToString & " Int-" & Player.DefStats(4).ToString

                    Case "T", "G", "C"
                        Posit3 = Posit3 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString
                    Case "QB"
                        ' Zero attempts show 0.0 instead of dividing by zero; 30 completions on 45
                        ' attempts show 66.7%.
                        Posit3 = Posit3 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Att-" & Player.PassStats(1).ToString & " Pct-" & Format(If(Player.PassStats(1) = 0, 0.0, Player.PassStats(2) / Player.PassStats(1) * 100), "00.0") & "% Yds-" & Player.PassStats(3).ToString & " TDs-" & Player.PassStats(4).ToString & " Ints-" & Player.PassStats(5).ToString & " Rat-" & Player.PassStats(8).ToString
                    Case "RB"
                        Posit3 = Posit3 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Att-" & Player.RushStats(1).ToString & " Yds-" & Player.RushStats(2).ToString & " Avg-" & Format(If(Player.RushStats(1) = 0, 0.0, Player.RushStats(2) / Player.RushStats(1)), "0.0") & " TDs-" & Player.RushStats(4).ToString & " Rec-" & Player.RecStats(1).ToString & " Yds-" & Player.RecStats(2).ToString & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") & " TDs-" & Player.RecStats(4).ToString
                    Case "WR", "TE"
                        Posit3 = Posit3 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Rec-" & Player.RecStats(1).ToString & " Yds-" & Player.RecStats(2).ToString & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") & " TDs-" & Player.RecStats(4).ToString
                    Case "K"
                        ' Made field goals add the odd stat slots 5 through 13, and attempts add
                        ' the even slots 6 through 14.
                        Posit3 = Posit3 & "G-" & Player.GeneralStats(1).ToString & " FGM-" & (Player.KickStats(5) + Player.KickStats(7) + Player.KickStats(9) + Player.KickStats(11) + Player.KickStats(13)).ToString & " FGA-" & (Player.KickStats(6) + Player.KickStats(8) + Player.KickStats(10) + Player.KickStats(12) + Player.KickStats(14)).ToString & " Lng-" & Player.KickStats(3).ToString
                    Case "P"
                        Posit3 = Posit3 & "G-" & Player.GeneralStats(1).ToString & " Punts-" & Player.PuntStats(1).ToString & " Avg-" & Format(If(Player.PuntStats(1) = 0, 0.0, Player.PuntStats(2) / Player.PuntStats(1)), "0.0")

                End Select
                List2.Items.Insert(Q - 1, Posit2)
                ListBox2.Items.Add(Posit3)

            Else
                Posit2 = ""
                List2.Items.Insert(Q - 1, Posit2)
            End If
        Next Q
        txtStadium.Text = Team.Stadium.Trim
        ' Out-of-range values are reset to 0 so the SelectedIndex assignments below stay inside
        ' the combo lists; the reset is not written back to the file.
        If Team.Hot > 10 Then Team.Hot = 0
        If Team.Cold > 10 Then Team.Cold = 0
        If Team.Precipitation > 10 Then Team.Precipitation = 0
        If Team.Wind > 10 Then Team.Wind = 0
        If Team.Turf > 1 Then Team.Turf = 0
        cboHot.SelectedIndex = Team.Hot
        cboCold.SelectedIndex = Team.Cold
        cboPrecipitation.SelectedIndex = Team.Precipitation
        cboWind.SelectedIndex = Team.Wind
        cboTurf.SelectedIndex = Team.Turf

        ' The foreground and background buttons show the two team colors swapped, so each button
        ' shows its own color as background.
        lblCurrentTeam.BackColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor)
        lblCurrentTeam.ForeColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor2)
        cmdForeground.BackColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor2)
        cmdForeground.ForeColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor)
        cmdBackground.BackColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor)
        cmdBackground.ForeColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor2)

        ' The record is read again here, so Team no longer holds the reset condition values.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        TeamPick = Team.Helmet
        If TeamCurrentRecord <> 0 Then
            ' If the team's helmet file fails to load, helm_tmp.bmp is tried next; if that also
            ' fails, the previous image stays shown.
            Dim OldImage As Image = PictureBox1.Image
            Try
                PictureBox1.Image = Image.FromFile(FilePath & Trim(Team.Helmet))
            Catch
                Try
                    PictureBox1.Image = Image.FromFile(FilePath & "helm_tmp.bmp")
                Catch
                End Try
            End Try
            ' The old image is disposed only when a new one replaced it, so the image still on
            ' screen is never disposed.
            If OldImage IsNot Nothing AndAlso PictureBox1.Image IsNot OldImage Then OldImage.Dispose()
        End If
        R = Team.Kolor
        Kol2 = Team.Kolor2
        K = Team.NewKolor
        Kl12 = Team.NewKolor2

        List2.ForeColor = System.Drawing.Color.Blue
        lblHelmet.Text = Trim(Team.Helmet)
        txtTeamInitials.Text = Team.TeamInitials
        lblCurrentTeam.Text = Trim(Team.TeamName)
        List2.TopIndex = Top
    End Sub
    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.DoubleClick
        AddMan()
    End Sub
    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        RemoveMan()
    End Sub
    ''' <summary>
    ''' Clears the selected roster slot, marks the player available in the current league, releases
    ''' a linked card, compacts the roster and removes both players from every lineup slot.
    ''' </summary>
    Sub RemoveMan()
        Dim [NExt], N2, N, Lfk, Player1, Player2 As Short
        Dim Codell As String
        Dim E As Short
        Dim Newbies(100) As Short


        combo2.SelectedIndex = 0
        ' SelectedIndex is -1 when nothing is selected, so N2 is a 1-based slot and 0 means no
        ' selection.
        N2 = List2.SelectedIndex + 1

        If N2 = 0 Then
            MsgBox("Select a player, first.")
            Exit Sub
        End If
        List2.SelectedIndex = 0
        FileGet(TeamNum, Team, TeamCurrentRecord)
        Player1 = Team.Players(N2)
        Team.Players(N2) = 0
        ' An id beyond PlayerLastRecord has no player record, so only the cleared slot is saved;
        ' there is no status change, sort or lineup cleanup.
        If Player1 > PlayerLastRecord Then
            FilePut(TeamNum, Team, TeamCurrentRecord)
            StartPlayerList = 1
            TradePlayer = Team.Players(1)
            ShowTeam()
            ShowPlayers()
            Exit Sub
        End If
        FilePut(TeamNum, Team, TeamCurrentRecord)
        ' The row is swapped for a blank row instead of being removed, so later rows keep their
        ' slot numbers.
        List2.Items.RemoveAt(N2 - 1)
        List2.Items.Insert(N2 - 1, "")
        ' An empty slot needs nothing more, and TradePlayer keeps its previous value.
        If Player1 = 0 Then Exit Sub

        FileGet(PlayerNum, Player, Player1)
        Codell = Player.CodeNumber
        ' Only league records 1 to 5 have a status field; any other value leaves the player's
        ' statuses unchanged.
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
        FilePut(PlayerNum, Player, Player1)

        ' A linked card is another player record with the same CodeNumber. The released slot is
        ' already zero, so this scan cannot find the same record again.
        If Trim(Player.CardLink) = "Y" Then
            For [NExt] = 1 To 100
                N2 = Team.Players([NExt])
                If N2 = 0 Then GoTo TheNext
                FileGet(PlayerNum, Player, N2)
                If Player.CodeNumber = Codell Then
                    Player2 = N2
                    Team.Players([NExt]) = 0
                    FilePut(TeamNum, Team, TeamCurrentRecord)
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

                    FilePut(PlayerNum, Player, N2)
                    ShowPlayers()
                    ShowTeam()
                    Exit For
                End If
TheNext:
            Next

        End If
        ' The team is read again so the sort starts from the saved roster, including any slot
        ' cleared for a linked card.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        For [NExt] = 1 To 100
            Newbies([NExt]) = Team.Players([NExt])
        Next
        ' This is a Shell sort on the slot ids with gaps 50, 25, 12, 6, 3 and 1. The final gap of
        ' 1 is a plain insertion pass.
        Lfk = 100 \ 2
        Do While Lfk >= 1
            For [NExt] = Lfk + 1 To 100
                E = Newbies([NExt])
                If E = 0 Then E = 10000
                For N = [NExt] - Lfk To 1 Step -Lfk
                    If E < Newbies(N) Then
                        Newbies(N + Lfk) = Newbies(N)
                    Else
                        Exit For
                    End If
                Next N
                ' When the inner loop runs out, N has gone one step below the start of the chain.
                ' With Lfk = 50 and NExt = 60, N starts at 10 and ends at -40, so E lands in slot
                ' 10.
                Newbies(N + Lfk) = E
            Next [NExt]
            Lfk = Lfk \ 2
        Loop
        ' A zero in slot 1 was never taken as a key and so never became 10000; it is dropped by
        ' shifting every slot up one place.
        If Newbies(1) = 0 Then
            For [NExt] = 1 To 99
                Newbies([NExt]) = Newbies([NExt] + 1)
            Next [NExt]
            Newbies(100) = 0
        End If
        For [NExt] = 1 To 100
            If Newbies([NExt]) = 10000 Then Newbies([NExt]) = 0

            Team.Players([NExt]) = Newbies([NExt])
        Next [NExt]


        ' Formation and package slots 0 to 10 that still point at the released player or his
        ' linked card are cleared, so no lineup keeps a player who is off the roster.
        For [NExt] = 0 To 10

            If Team.OPackage1([NExt]) = Player1 Or Team.OPackage1([NExt]) = Player2 Then Team.OPackage1([NExt]) = 0
            If Team.OPackage2([NExt]) = Player1 Or Team.OPackage2([NExt]) = Player2 Then Team.OPackage2([NExt]) = 0
            If Team.OPackage3([NExt]) = Player1 Or Team.OPackage3([NExt]) = Player2 Then Team.OPackage3([NExt]) = 0
            If Team.OPackage4([NExt]) = Player1 Or Team.OPackage4([NExt]) = Player2 Then Team.OPackage4([NExt]) = 0
            If Team.OPackage5([NExt]) = Player1 Or Team.OPackage5([NExt]) = Player2 Then Team.OPackage5([NExt]) = 0
            If Team.DPackage1([NExt]) = Player1 Or Team.DPackage1([NExt]) = Player2 Then Team.DPackage1([NExt]) = 0
            If Team.DPackage2([NExt]) = Player1 Or Team.DPackage2([NExt]) = Player2 Then Team.DPackage2([NExt]) = 0
            If Team.DPackage3([NExt]) = Player1 Or Team.DPackage3([NExt]) = Player2 Then Team.DPackage3([NExt]) = 0
            If Team.DPackage4([NExt]) = Player1 Or Team.DPackage4([NExt]) = Player2 Then Team.DPackage4([NExt]) = 0
            If Team.DPackage5([NExt]) = Player1 Or Team.DPackage5([NExt]) = Player2 Then Team.DPackage5([NExt]) = 0
            If Team.KOPackage([NExt]) = Player1 Or Team.KOPackage([NExt]) = Player2 Then Team.KOPackage([NExt]) = 0
            If Team.KORetPackage([NExt]) = Player1 Or Team.KORetPackage([NExt]) = Player2 Then Team.KORetPackage([NExt]) = 0
            If Team.PTPackage([NExt]) = Player1 Or Team.PTPackage([NExt]) = Player2 Then Team.PTPackage([NExt]) = 0
            If Team.PTRetPackage([NExt]) = Player1 Or Team.PTRetPackage([NExt]) = Player2 Then Team.PTRetPackage([NExt]) = 0
            If Team.FieldGoal([NExt]) = Player1 Or Team.FieldGoal([NExt]) = Player2 Then Team.FieldGoal([NExt]) = 0
            If Team.OBackups([NExt]) = Player1 Or Team.OBackups([NExt]) = Player2 Then Team.OBackups([NExt]) = 0
            If Team.DBackups([NExt]) = Player1 Or Team.DBackups([NExt]) = Player2 Then Team.DBackups([NExt]) = 0
            If Team.SBackups([NExt]) = Player1 Or Team.SBackups([NExt]) = Player2 Then Team.SBackups([NExt]) = 0

        Next [NExt]
        FilePut(TeamNum, Team, TeamCurrentRecord)
        ' The pool list is started at the released player, and TradePlayer tells cmdTrade that a
        ' player really was released.
        StartPlayerList = Player1
        TradePlayer = Player1

        ShowTeam()
        ShowPlayers()
        ' The released player's Top5 entry is set back to its stored original before the list is
        ' redrawn.
        Top5(Player1) = Top5Original(Player1)
        ShowTop5()

    End Sub
    Private Sub List2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List2.DoubleClick
        RemoveMan()
    End Sub
    Private Sub cboSwitch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSwitch.SelectedIndexChanged
        ' Edits to the team being left are saved under the old TeamCurrentRecord; the switch to
        ' the new record must come after this.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        Team.TeamInitials = Trim(txtTeamInitials.Text)
        Team.Stadium = Trim(txtStadium.Text)
        Team.Hot = cboHot.SelectedIndex
        Team.Cold = cboCold.SelectedIndex
        Team.Precipitation = cboPrecipitation.SelectedIndex
        Team.Wind = cboWind.SelectedIndex
        Team.Turf = cboTurf.SelectedIndex
        FilePut(TeamNum, Team, TeamCurrentRecord)
        TeamCurrentRecord = cboSwitch.SelectedIndex + 1
        ShowTeam()
        ShowPlayers()
    End Sub


    ''' <summary>
    ''' First step of a trade: release the selected player, then fill cboTrade with team names so a
    ''' destination can be picked.
    ''' </summary>
    Private Sub cmdTrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrade.Click
        Dim S As Integer
        TradePlayer = 0
        RemoveMan()
        ' TradePlayer stays 0 when no slot was selected or the slot was empty, so no trade starts.
        If TradePlayer = 0 Then Exit Sub
        If cboTrade.Items.Count <> 0 Then
            cboTrade.Items.Clear()
        End If
        ' Team records 1 to 56 are listed in order, so combo index plus one is the record number;
        ' afterwards Team holds record 56, and later code reads the current team again before
        ' using it.
        For S = 1 To 56
            FileGet(TeamNum, Team, S)
            cboTrade.Items.Add(Team.TeamName)
        Next S

        cboTrade.Enabled = True

    End Sub
    Private Sub cboTrade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTrade.SelectedIndexChanged
        Dim S As Integer
        Dim [NExt] As Integer

        ' An empty selection gives -1, which would point at team record 0.
        If cboTrade.SelectedIndex < 0 Then Exit Sub
        S = TeamCurrentRecord
        ' AddMan works on TeamCurrentRecord, so it is pointed at the destination team and restored
        ' from S afterwards.
        TeamCurrentRecord = cboTrade.SelectedIndex + 1
        List1.SelectedIndex = 0
        ' List1 rows start at player StartPlayerList, so the traded player sits at offset
        ' TradePlayer - StartPlayerList; only offsets up to 25 are searched, otherwise row 0 stays
        ' selected.
        If StartPlayerList <> TradePlayer Then
            For [NExt] = 1 To 25
                If StartPlayerList + [NExt] = TradePlayer Then
                    List1.SelectedIndex = [NExt]
                    Exit For
                End If
            Next [NExt]
        End If
        AddMan()
        TeamCurrentRecord = S
        ShowTeam()
        ShowPlayers()
        ' The combo is locked again until the next cmdTrade release.
        cboTrade.Enabled = False
    End Sub

End Class
