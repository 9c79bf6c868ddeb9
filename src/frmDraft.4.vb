' Shows a scrollable, filterable window of player records in two parallel list boxes, after
' preparing header labels, a position filter and a team list on load. ShowPlayers uses the shared
' StartPlayerList/EndPlayerList window and the filter text in combo2, reading each record with
' FileGet. For each matching record it writes a formatted rating row to List1 and a stat summary
' to ListBox1 at the same index. The scroll bar moves the window's start and calls ShowPlayers
' again, which also sets the scroll position from the clamped window. Load must fill combo2 and
' select "All" before its first ShowPlayers call.
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form


    Private Sub frmDraft_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The help file is resolved against the executable's folder rather than the current
        ' directory.
        HelpProvider1.HelpNamespace = Application.StartupPath & "\help_org.chm"

        StartPlayerList = 1
        ' The scroll range spans all player record numbers, so a scroll value is read directly as
        ' the first record of the window.
        VScroll1.Maximum = PlayerLastRecord
        ' The scroll bar is laid over the right edge of List1 at the same top and height.
        VScroll1.Left = List1.Left + List1.Width - VScroll1.Width
        VScroll1.Top = List1.Top
        VScroll1.Height = List1.Height
        ' These header columns match the row layout ShowPlayers builds: the name padded to 20, the
        ' primary and secondary positions, six ratings and injury. Label2 reuses the same text.
        Label1.Text = "Player" & Spc("Player", 19) & "Pos" & Space(3) & "x  A  B  C  D  E  inj"
        Label2.Text = Label1.Text
        ' Takes the two characters that start three from the end of FilePath, so a path ending in
        ' "abc" yields "ab". The rookie filter compares this with characters 7–8 of each player's
        ' CodeNumber.
        TeamYear = Mid(FilePath, Len(FilePath) - 2, 2)


        combo2.Items.Add("All")
        combo2.Items.Add("QB")
        combo2.Items.Add("RB")
        combo2.Items.Add("WR")
        combo2.Items.Add("TE")
        combo2.Items.Add("T")
        combo2.Items.Add("G")
        combo2.Items.Add("C")
        combo2.Items.Add("K")
        combo2.Items.Add("P")
        combo2.Items.Add("DT")
        combo2.Items.Add("DE")
        combo2.Items.Add("LB")
        combo2.Items.Add("CB")
        combo2.Items.Add("S")
        combo2.Items.Add("Rookies Only")
        ' Index 0 makes combo2.Text equal "All", which ShowPlayers reads to take the unfiltered
        ' path.
        combo2.SelectedIndex = 0

        ' Clearing first keeps team names from being added twice if the combo already holds items.
        If cboSwitch.Items.Count <> 0 Then
            cboSwitch.Items.Clear()
        End If

        Dim I As Short
        ' Team records 1 to 56 are read in order, so combo index n holds record n + 1.
        For I = 1 To 56
            FileGet(TeamNum, Team, CShort(I))
            cboSwitch.Items.Add(Team.TeamName)
        Next I

        cboTrade.Enabled = False

        ' ShowPlayers runs after combo2 and TeamYear are set, because it reads both.
        RankTop5()
        ShowPlayers()
        ShowTeam()
        ShowTop5()

        ' Button2 is usable only while league slot 1 is current.
        If LeagueCurrentRecord <> 1 Then
            Button2.Enabled = False
        Else
            Button2.Enabled = True
        End If

        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Rebuilds both lists from disk for the current window. It works out EndPlayerList from the
    ''' filter, clamps the window to the file, sets the scroll bar, then re-reads the window and
    ''' adds matching rows.
    ''' </summary>
    Private Sub ShowPlayers()

        Dim Player1, Position1 As String
        Dim Name1, Position2 As String

        Dim k, J, I As Short

        Dim TopNumber As Short

        ' The list's top row is saved so that refilling does not move the visible position.
        TopNumber = CShort(List1.TopIndex)
        VScroll1.Value = StartPlayerList

        ' J counts records that match the filter; k counts records scanned (Short locals start at
        ' 0).
        J = 0

        List1.BeginUpdate()

        List1.Visible = True

        Me.Cursor = Cursors.WaitCursor

        List1.Items.Clear()
        ListBox1.Items.Clear()

        ' With "All" the window is fixed at 21 records, StartPlayerList to StartPlayerList + 20,
        ' and k = 20 is used when clamping.
        If combo2.Text = "All" Then
            EndPlayerList = CShort(StartPlayerList + 20)
            k = 20

        Else
            ' Scans forward until 20 matches are found, so the window covers as many raw records
            ' as that takes. For example, if only every third record from the start matches, the
            ' 20th match is the 58th record scanned, giving k = 58 and EndPlayerList = Start + 58.
            For I = StartPlayerList To PlayerLastRecord
                FileGet(PlayerNum, Player, CShort(I))

                k = CShort(k + 1)

                If Trim(Player.Position1) = Trim(combo2.Text) Or (Trim(combo2.Text) = "Rookies Only" And TeamYear = Mid(Player.CodeNumber, 7, 2)) Then
                    J = CShort(J + 1)
                End If

                If J >= 20 Then
                    Exit For
                End If
            Next I
            EndPlayerList = CShort(StartPlayerList + k)
        End If

        ' Pulls the window back at the end of the file. With PlayerLastRecord = 100, Start = 90
        ' and "All", End = 110 becomes 100 and Start becomes 80.
        If EndPlayerList > PlayerLastRecord Then
            StartPlayerList = CShort(PlayerLastRecord - k)
            EndPlayerList = CShort(PlayerLastRecord)
        End If

        If EndPlayerList > PlayerLastRecord Then
            EndPlayerList = CShort(PlayerLastRecord)
        End If

        ' Start never drops below the first record, even when k is larger than PlayerLastRecord.
        If StartPlayerList < 1 Then
            StartPlayerList = 1
        End If

        ' Near the end the scroll bar snaps to its maximum. With 100 records, an End of 72 or more
        ' gives 72 + 28 >= 100, so the thumb goes to the bottom.
        If EndPlayerList + 28 >= PlayerLastRecord Then

            VScroll1.Value = PlayerLastRecord

        Else
            VScroll1.Value = CShort(StartPlayerList)

        End If

        ' Each record in the window is re-read and tested against the same filter used to size the
        ' window.
        For I = StartPlayerList To EndPlayerList

            FileGet(PlayerNum, Player, CShort(I))

            If combo2.Text = "All" Or Trim(Player.Position1) = Trim(combo2.Text) Or (Trim(combo2.Text) = "Rookies Only" And TeamYear = Mid(Player.CodeNumber, 7, 2)) Then

                J = CShort(J + 1)

                ' The status field for the current league slot (1–5) decides the marker. Any value
                ' other than "A" prefixes the name with "-►".
                Select Case LeagueCurrentRecord
                    Case 1
                        If Player.League1Status.Trim = "A" Then
                            Name1 = Player.LastName.Trim & ", " & Player.FirstName.Trim
                        Else
                            Name1 = "-►" & Player.LastName.Trim & ", " & Player.FirstName.Trim
                        End If
                    Case 2
                        If Player.League2Status.Trim = "A" Then
                            Name1 = Player.LastName.Trim & ", " & Player.FirstName.Trim
                        Else
                            Name1 = "-►" & Player.LastName.Trim & ", " & Player.FirstName.Trim
                        End If
                    Case 3
                        If Player.League3Status.Trim = "A" Then
                            Name1 = Player.LastName.Trim & ", " & Player.FirstName.Trim
                        Else
                            Name1 = "-►" & Player.LastName.Trim & ", " & Player.FirstName.Trim
                        End If
                    Case 4
                        If Player.League4Status.Trim = "A" Then
                            Name1 = Player.LastName.Trim & ", " & Player.FirstName.Trim
                        Else
                            Name1 = "-►" & Player.LastName.Trim & ", " & Player.FirstName.Trim
                        End If
                    Case 5
                        If Player.League5Status.Trim = "A" Then
                            Name1 = Player.LastName.Trim & ", " & Player.FirstName.Trim
                        Else
                            Name1 = "-►" & Player.LastName.Trim & ", " & Player.FirstName.Trim
                        End If
                End Select

                ' Capping the name at 18 characters leaves Space(20 - Len(Name1)) at least 2, so
                ' the columns stay aligned. An 11-character name gets 9 spaces.
                If Len(Name1) > 18 Then
                    Name1 = Mid(Name1, 1, 18)
                End If
                Position1 = Player.Position1.Trim & Spc(Player.Position1.Trim, 3)

                ' The listed secondary positions are shown first. Otherwise Position2 is used
                ' unless its first character is NUL or a space, as in an unfilled fixed-length
                ' field; failing both, three blanks hold the column.
                Select Case Player.SecondaryPosition.Trim
                    Case "P", "K", "QB", "WR", "TE", "RB", "OL"
                        Position2 = Player.SecondaryPosition.Trim & Spc(Player.SecondaryPosition.Trim, 3)
                    Case Else
                        If Asc(Mid(Player.Position2, 1, 1)) <> 0 And Asc(Mid(Player.Position2, 1, 1)) <> 32 Then
                            Position2 = Player.Position2.Trim & Spc(Player.Position2.Trim, 3)
                        Else
                            Position2 = Space(3)
                        End If
                End Select

                Name1 = Name1 & Space(20 - Len(Name1)) & Position1 & Position2 & Player.RatingX(0).ToString & Spc(Player.RatingX(0).ToString, 3) _
                             & Player.RatingA(0).ToString & Spc(Player.RatingA(0).ToString, 3) _
                             & Player.RatingB(0).ToString & Spc(Player.RatingB(0).ToString, 3) _
                             & Player.RatingC(0).ToString & Spc(Player.RatingC(0).ToString, 3) _
                             & Player.RatingD(0).ToString & Spc(Player.RatingD(0).ToString, 3) _
                             & Player.RatingE(0).ToString & Spc(Player.RatingE(0).ToString, 3) _
                             & Player.Injury

                ' The detail line starts with uniform, name and position; position-specific stats
                ' are appended below.
                Player1 = Player.Uniform.Trim & " " & Player.FirstName.Trim _
                       & " " & Player.LastName.Trim & " " & Player.Position1.Trim & " "

                Select Case Player.Position1.Trim

                    Case "DT", "DE", "CB", "S", "LB", "DB", "DT"
                        Player1 = Player1 & "G-" & Player.GeneralStats(1).ToString _
                                      & " GS-" & Player.GeneralStats(2).ToString _
                                      & " TK-" & Player.DefStats(1).ToString _
                                      & " SK-" & Player.DefStats(11).ToString _
                                      & " PD-" & Player.DefStats(12).ToString _
                                      & " Int-" & Player.DefStats(4).ToString
                    Case "T", "G", "C"
                        Player1 = Player1 & "G-" & Player.GeneralStats(1).ToString _
                                      & " GS-" & Player.GeneralStats(2).ToString
                    ' The completion percentage is guarded against zero attempts and shows 0.0.
                    ' For example, PassStats(2) = 120 over PassStats(1) = 200 gives 60.0.
                    Case "QB"
                        Player1 = Player1 & "G-" & Player.GeneralStats(1).ToString _
                                      & " GS-" & Player.GeneralStats(2).ToString _
                            & " Att-" & Player.PassStats(1).ToString _
                            & " Pct-" & Format(CDbl(If(Player.PassStats(1) = 0, 0.0, Player.PassStats(2) / Player.PassStats(1) * 100)), "00.0") _
                            & "% Yds-" & Player.PassStats(3).ToString _
                            & " TDs-" & Player.PassStats(4).ToString _
                            & " Ints-" & Player.PassStats(5).ToString _
                            & " Rat-" & Player.PassStats(8).ToString
                    ' Each average is guarded against a zero count and formatted to one decimal.
                    ' For example, 450 yards on 100 attempts gives 4.5.
                    Case "RB"
                        Player1 = Player1 & "G-" & Player.GeneralStats(1).ToString _
                                      & " GS-" & Player.GeneralStats(2).ToString _
                                      & " Att-" & Player.RushStats(1).ToString _
                                      & " Yds-" & Player.RushStats(2).ToString _
                                      & " Avg-" & Format(CDbl(If(Player.RushStats(1) = 0, 0.0, Player.RushStats(2) / Player.RushStats(1))), "0.0") _
                                      & " TDs-" & Player.RushStats(4).ToString _
                                      & " Rec-" & Player.RecStats(1).ToString _
                                      & " Yds-" & Player.RecStats(2).ToString _
                                      & " Avg-" & Format(CDbl(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1))), "0.0") _
                                      & " TDs-" & Player.RecStats(4).ToString

                    Case "WR", "TE"
                        Player1 = Player1 & "G-" & Player.GeneralStats(1).ToString _
                                      & " GS-" & Player.GeneralStats(2).ToString _
                                      & " Rec-" & Player.RecStats(1).ToString _
                               & " Yds-" & Player.RecStats(2).ToString _
                               & " Avg-" & Format(CDbl(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1))), "0.0") _
                               & " TDs-" & Player.RecStats(4).ToString
                    ' Field goals made are the sum of the odd KickStats entries 5–13, and attempts
                    ' the sum of the even entries 6–14, each converted to Short.
                    Case "K"
                        Player1 = Player1 & "G-" & Player.GeneralStats(1).ToString _
                              & " FGM-" & (CShort(Player.KickStats(5) + Player.KickStats(7) _
                                     + Player.KickStats(9) + Player.KickStats(11) _
                                     + Player.KickStats(13))).ToString _
                              & " FGA-" & (CShort(Player.KickStats(6) + Player.KickStats(8) _
                                            + Player.KickStats(10) + Player.KickStats(12) _
                                            + Player.KickStats(14))).ToString _
                            & " Lng-" & Player.KickStats(3).ToString
                    ' The punt average is guarded against zero punts in the same way as the other
                    ' averages.
                    Case "P"
                        Player1 = Player1 & "G-" & Player.GeneralStats(1).ToString _
                                      & " Punts-" & Player.PuntStats(1).ToString _
                            & " Avg-" & Format(CDbl(If(Player.PuntStats(1) = 0, 0.0, Player.PuntStats(2) / Player.PuntStats(1))), "0.0")

                End Select

                ' Both rows are added together inside the match test, so index n of List1 and
                ' ListBox1 always describes the same player.
                List1.Items.Add(Name1)
                ListBox1.Items.Add(Player1)

            End If

        Next I

        ' The saved top row is restored after the refill, while updates are still suspended.
        List1.TopIndex = TopNumber

        List1.EndUpdate()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Scrolling moves the window start to the thumb position and redraws. ShowPlayers may then
    ''' clamp the start and move the thumb again.
    ''' </summary>
    Private Sub VScroll1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll

        StartPlayerList = CShort(VScroll1.Value)

        ShowPlayers()

    End Sub

    ''' <summary>
    ''' The button passes straight through to AddMan.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        AddMan()

    End Sub
End Class
