' CommandButtons runs the game as a loop. On each pass it shows the current state number, lets
' queued UI events run, dispatches on CommandButtonSituation to the routine for that state, and
' then jumps back to StartHere. The routines it calls move the game on by changing
' CommandButtonSituation. At the end of a game the stats XML is saved and renamed, and in schedule
' mode the next game is set up and restarted at the coin toss. UpdateInj copies a 200-character
' status string from the stats XML into each rostered player's record in the random-access player
' file.
Imports System.Xml
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The loop leaves only through a confirmed cancel, the end of a non-schedule game, the end of
    ''' the schedule, or the End statement after repeated rename failures.
    ''' </summary>
    Public Sub CommandButtons()
' Every pass starts here, including the restart after a scheduled game ends.
StartHere:
        lblID.Text = CommandButtonSituation
        ' The flag is cleared just before DoEvents, so only a flag set while the queued events are
        ' processed during this pass brings up the stop prompt.
        CancelFlag = False
        System.Windows.Forms.Application.DoEvents()
        If CancelFlag = True Then
            Dim iResponse As Short
            iResponse = MsgBox("Are you sure you want to stop the game in progress?", MsgBoxStyle.YesNo, "Stop Game?")
            If iResponse = MsgBoxResult.Yes Then
                ' Answering Yes hides the cancel button and returns. Answering No clears the flag
                ' and the pass continues.
                btnCancel.Visible = False
                Exit Sub
            Else
                CancelFlag = False
            End If
        End If
        btnStart.Visible = False
        Select Case CommandButtonSituation
            Case 1
                Try
                    ' The team on offense has its drive counter raised and the other team's
                    ' counter zeroed. For example, home at 3 with home still on offense becomes 4,
                    ' and the visitor becomes 0.
                    If OffensiveTeam = lblHome.Text.Trim Then
                        HomeDrive = HomeDrive + 1
                        VisitDrive = 0
                    Else
                        VisitDrive = VisitDrive + 1
                        HomeDrive = 0
                    End If
                    lblAction.Text = "Reset"
                    PenaltyOnPlay = "No"
                    Reset()
                Catch
                End Try
            Case 2
                Try
                    lblAction.Text = "Offense is selecting play"
                    PenaltyOnPlay = "No"
                    CoachOffense()
                Catch
                End Try
            Case 4
                Try
                    lblAction.Text = "Defense is getting ready"
                    PenaltyOnPlay = "No"
                    CoachDefense()
                Catch
                End Try
            Case 6
                Try
                    lblAction.Text = "Ball is being snapped"
                    PenaltyOnPlay = "No"
                    ' The dotted "HurryUp." setting is turned back into "HurryUp" at each snap, so
                    ' the dotted form lasts until the next snap.
                    If lblSpeedSetting.Text = "HurryUp." Then lblSpeedSetting.Text = "HurryUp"
                    SnapBall()
                Catch
                End Try
            ' States 44, 102 and 103 call nothing that changes CommandButtonSituation here, so
            ' each pass only pumps events until the value is changed outside this method.
            Case 44
                PenaltyOnPlay = "No"
            Case 100
                Try
                    lblAction.Text = "Kick type is being selected"
                    PenaltyOnPlay = "No"
                    rdoYes.Text = "Normal"
                    rdoYes.Visible = True
                    rdoNo.Text = "Squib"
                    rdoNo.Visible = True
                    rdoYesNo3.Text = "Onside"
                    rdoYesNo3.Visible = True
                    If OffensiveTeam = lblHome.Text.Trim Then
                        grpYesNo.Text = lblVisitor.Text.Trim & ", select type of kickoff"
                    Else
                        grpYesNo.Text = lblHome.Text.Trim & ", select type of kickoff"
                    End If
                Catch
                End Try
                ' SelectKO sits outside the Try, so it still runs if setting up the radio buttons
                ' throws.
                SelectKO()
            Case 101
                Try
                    ' Int(Rnd*2+1) gives 1 or 2 with equal odds. A 1 awards the toss to the
                    ' visitor (state 102) and a 2 awards it to home (state 103).
                    Randomize()
                    ' In quarter 5, when OT2013(0) is set, OT2013(2) is marked before the toss.
                    If OT2013(0) = True And Quarter = 5 Then
                        OT2013(2) = True
                    End If
                    If Int(Rnd(1) * 2 + 1) = 1 Then
                        CommandButtonSituation = 102
                        grpYesNo.Text = lblVisitor.Text & " won the toss"
                        rdoYes.Text = "Receive"
                        rdoNo.Text = "Kickoff"
                        rdoYes.Visible = True
                        rdoNo.Visible = True
                    Else
                        CommandButtonSituation = 103
                        grpYesNo.Text = lblHome.Text & " won the toss"
                        rdoYes.Text = "Receive"
                        rdoNo.Text = "Kickoff"
                        rdoYes.Visible = True
                        rdoNo.Visible = True
                    End If
                    KickReceive()
                    ' The toss result is added to the play log after a blank line.
                    lblResult.Text &= vbCrLf & vbCrLf & grpYesNo.Text
                Catch
                End Try
            Case 102, 103
            Case 104
                lblAction.Text = "KO is being selected"
                PenaltyOnPlay = "No"
            Case 105
                Try
                    lblAction.Text = "Ready to kick off"
                    PenaltyOnPlay = "No"
                    Kickoff()
                Catch
                End Try
            Case 300
                Try
                    lblAction.Text = "Penalty"
                    Reset()
                Catch
                End Try
            Case 301
                Try
                    lblAction.Text = "Penalty on Defense"
                    rdoYes.Text = "Accept"
                    rdoNo.Text = "Decline"
                    rdoYes.Visible = True
                    rdoNo.Visible = True
                    Select Case PenaltyNumber
                        ' These penalty numbers are always accepted: Accept is checked and Decline
                        ' is hidden.
                        Case "15", "28", "29", "30", "35", "36", "37", "38"
                            grpYesNo.Text = "Penalty will be automatically accepted."
                            rdoYes.Checked = True
                            rdoNo.Visible = False
                        Case Else
                            grpYesNo.Text = "Do you accept the penalty?"
                            ' The default answer is to decline when Touchdown is neither 0 nor 10,
                            ' when the gain beats the distance to go, or when it beats twice the
                            ' penalty yards. For example, a 12-yard gain on 10 to go is declined;
                            ' a 3-yard gain on 10 to go with a 5-yard penalty is accepted.
                            If (Touchdown <> 0 And Touchdown <> 10) Or YardageGained > ToGo Or YardageGained > PenaltyYards * 2 Then
                                rdoNo.Checked = True
                            Else
                                rdoYes.Checked = True
                            End If
                    End Select
                    ' The group is disabled, so the preset choice is the value passed to
                    ' BtnPenalty.
                    grpYesNo.Enabled = False
                    ' Home drives toward 100 and the visitor toward 0. If the play's gain reaches
                    ' the goal line (for example, YardLine 95 plus 7 gives 102), Accept is hidden
                    ' and Decline is forced.
                    If OffensiveTeam = lblHome.Text Then
                        If YardLine + YardageGained >= 100 Then
                            rdoYes.Visible = False
                            rdoNo.Checked = True
                        End If
                    Else
                        If YardLine - YardageGained <= 0 Then
                            rdoYes.Visible = False
                            rdoNo.Checked = True
                        End If
                    End If
                    BtnPenalty(rdoYes.Checked)
                Catch
                End Try
            Case 302
                Try
                    lblAction.Text = "Penalty on Offense"
                    rdoYes.Text = "Accept"
                    rdoNo.Text = "Decline"
                    rdoYes.Visible = True
                    rdoNo.Visible = True
                    Select Case PenaltyNumber
                        Case "15", "28", "29", "30", "35", "36", "37", "38"
                            grpYesNo.Text = "Penalty will be automatically accepted."
                            rdoYes.Checked = True
                            rdoNo.Visible = False
                        Case Else
                            grpYesNo.Text = "Accept Penalty?"
                            ' The defense accepts when Touchdown is nonzero, the down is below 3,
                            ' or the play lost yards. Otherwise it declines.
                            If Touchdown <> 0 Or Down < 3 Or YardageGained < 0 Then
                                rdoYes.Checked = True
                            Else
                                rdoNo.Checked = True
                            End If
                    End Select
                    grpYesNo.Enabled = False
                    BtnPenalty2()
                Catch
                End Try
            Case 400
                Try
                    lblAction.Text = "PAT decision being made"
                    PenaltyOnPlay = "No"
                    rdoYes.Text = "Kick it"
                    rdoNo.Text = "Go for Two!"
                    ' Two-point tries are offered only when the TWOPOINT game option contains YES.
                    ' Otherwise Go for Two is disabled and the kick is checked.
                    If InStr(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TWOPOINT").InnerText.Trim, "YES") > 0 Then
                        rdoNo.Enabled = True
                        rdoYes.Enabled = True
                    Else
                        rdoNo.Enabled = False
                        rdoYes.Checked = True
                    End If
                    ' A computer-coached home offense decides from the home-minus-visitor margin
                    ' before the try.
                    If OffensiveTeam = lblHome.Text.Trim And HCoachFile <> "HUMAN" Then
                        If InStr(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TWOPOINT").InnerText.Trim, "YES") > 0 Then
                            Select Case Val(lblHTotalScore.Text) - Val(lblVTotalScore.Text)
                                ' For these margins the default is to go for two. A successful try
                                ' turns -2 into 0 and 1 into 3.
                                Case -2, -5, -9, -12, -16, -19, -23, -26, 1, 4, 8, 11, 15, 18, 22, 25
                                    rdoNo.Checked = True
                                    ' In the fourth quarter, a lead of more than 20 switches back
                                    ' to the kick.
                                    If Quarter = 4 And Val(lblHTotalScore.Text) - Val(lblVTotalScore.Text) > 20 Then
                                        rdoYes.Checked = True
                                    End If
                                    ' 50 - |50 - YardLine| is the distance to the nearer end zone.
                                    ' For example, YardLine 97 gives 3, which is more than 2, so a
                                    ' fourth-quarter leader kicks.
                                    If Quarter = 4 And Val(lblHTotalScore.Text) - Val(lblVTotalScore.Text) > 0 And 50 - Math.Abs(50 - YardLine) > 2 Then
                                        rdoYes.Checked = True
                                    End If
                                    ' The coach file's GO2PTCONV setting can override the choice:
                                    ' 1 kicks in quarters 1 and 2, 2 keeps the choice, and any
                                    ' other value (including a non-numeric value, which Val reads
                                    ' as 0) kicks before the fourth quarter.
                                    Select Case Val(xmlHCoach.SelectSingleNode("/COACHDATA/GO2PTCONV").InnerText.Trim)
                                        Case 1
                                            If Quarter < 3 Then
                                                rdoYes.Checked = True
                                            End If
                                        Case 2
                                        Case Else
                                            If Quarter < 4 Then
                                                rdoYes.Checked = True
                                            End If
                                    End Select
                                Case Else
                                    rdoYes.Checked = True
                                    ' Every other margin kicks, except a fourth-quarter deficit of
                                    ' more than 11, which goes for two.
                                    If Quarter = 4 And Val(lblHTotalScore.Text) - Val(lblVTotalScore.Text) < -11 Then
                                        rdoNo.Checked = True
                                    End If
                            End Select
                        End If
                        KickPAT()
                    ElseIf OffensiveTeam = lblVisitor.Text.Trim And VCoachFile <> "HUMAN" Then
                        If InStr(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TWOPOINT").InnerText.Trim, "YES") > 0 Then
                            Select Case Val(lblVTotalScore.Text) - Val(lblHTotalScore.Text)
                                Case -2, -5, -9, -12, -16, -19, -23, -26, 1, 4, 8, 11, 15, 18, 22, 25
                                    rdoNo.Checked = True
                                    If Quarter = 4 And Val(lblVTotalScore.Text) - Val(lblHTotalScore.Text) > 20 Then
                                        rdoYes.Checked = True
                                    End If
                                    If Quarter = 4 And Val(lblVTotalScore.Text) - Val(lblHTotalScore.Text) > 0 And 50 - Math.Abs(50 - YardLine) > 2 Then
                                        rdoYes.Checked = True
                                    End If
                                    Select Case Val(xmlVCoach.SelectSingleNode("/COACHDATA/GO2PTCONV").InnerText.Trim)
                                        Case 1
                                            If Quarter < 3 Then
                                                rdoYes.Checked = True
                                            End If
                                        Case 2
                                        Case Else
                                            If Quarter < 4 Then
                                                rdoYes.Checked = True
                                            End If
                                    End Select
                                Case Else
                                    rdoYes.Checked = True
                                    If Quarter = 4 And Val(lblVTotalScore.Text) - Val(lblHTotalScore.Text) < -11 Then
                                        rdoNo.Checked = True
                                    End If
                            End Select
                        End If
                        KickPAT()
                    Else
                        ' A human-controlled offense sees both options, with whatever defaults
                        ' were set above.
                        rdoYes.Visible = True
                        rdoNo.Visible = True
                        grpYesNo.Text = "Kick the Extra Point?"
                        KickPAT()
                    End If
                Catch
                End Try
            Case 402
                Try
                    lblAction.Text = "Kicking PAT"
                    PenaltyOnPlay = "No"
                    ' The try reuses KickFG with WinningColumn and OffRating set to "A". A field
                    ' goal in state 500 clears WinningColumn instead.
                    WinningColumn = "A"
                    OffRating = "A"
                    KickFG()
                Catch
                End Try
            Case 500
                Try
                    lblAction.Text = "Kicking FG"
                    PenaltyOnPlay = "No"
                    WinningColumn = ""
                    KickFG()
                Catch
                End Try
            Case 600
                Try
                    lblAction.Text = "Punting"
                    PenaltyOnPlay = "No"
                    Punt()
                Catch
                End Try
            Case 999
                lblAction.Text = "End of Game"
                mnuStats.Visible = True
                Dim TempName As String = ""
                Dim TempName2 As String = ""
                Dim TempNum As Short = 0
                ' Settings and stats are written to StatsFile before the injury statuses are
                ' copied and the file is renamed.
                SaveGameSettings()
                xmlStats.Save(StatsFile)
                UpdateInj()
                ' The last four characters of the name are swapped for .XGS, so GAME.XGM becomes
                ' GAME.XGS. If the rename fails, it tries GAME1.XGS, GAME2.XGS and so on.
                TempName = Mid(StatsFile, 1, Len(StatsFile) - 4)
                TempName2 = TempName
                TempName &= ".XGS"
TryAgain:
                Try
                    Rename(StatsFile, TempName)
                Catch ex As Exception
                    TempNum += 1
                    TempName = TempName2 & TempNum.ToString & ".XGS"
                    If TempNum > 1000 Then
                        MsgBox("The program has attempted to save the XGM stats file to a XGS stats file, but has failed.")
                        End
                    End If
                    GoTo TryAgain
                End Try
                StatsFile = TempName
                ' From here on, xmlStats and StatsFile refer to the renamed file.
                xmlStats.Load(StatsFile)
                If TypeOfGame.Trim <> "SCHEDULE" Then
                    Exit Sub
                Else
                    SetScheduleGame()
                    ' After SetScheduleGame, a zero team number on either side is taken to mean no
                    ' game is left.
                    If VisitTeam <> 0 And HomeTeam <> 0 Then
                        CreateStatsFile()
                        StatsClear()
                        BeginGameSettings()
                        InitialzOffense()
                        InitialzDefense()
                        ScoreBoard()
                        ' The next scheduled game starts at the coin-toss state.
                        CommandButtonSituation = 101
                        GoTo StartHere
                    Else
                        MsgBox("All games scheduled have been played.")
                        ' The clipboard receives 56 CSV rows, one per play number. Each row holds
                        ' three down groups, each led by an empty field and followed by six
                        ' DownSituationBrk values.
                        Clipboard.Clear()
                        Dim TempStatsSummary As String = ""
                        Dim TempPlay As Short = 1
                        Dim TempDown As Short
                        Dim TempYardage As Short
                        Do While TempPlay <= 56
                            TempStatsSummary &= TempPlay.ToString & ","
                            TempDown = 0
                            Do While TempDown <= 2
                                TempStatsSummary &= ","
                                TempYardage = 1
                                Do While TempYardage <= 6
                                    TempStatsSummary &= DownSituationBrk(TempPlay, TempYardage, TempDown).ToString & ","
                                    TempYardage += 1
                                Loop
                                TempDown += 1
                            Loop
                            TempStatsSummary &= vbCrLf
                            TempPlay += 1
                        Loop
                        Clipboard.SetText(TempStatsSummary)
                        Exit Sub
                    End If
                End If
            Case 1000
                btnStart.Visible = True
        End Select
        GoTo StartHere
    End Sub
    ''' <summary>
    ''' Characters 1 to 100 of PLAYERSTATUS belong to visitor roster slots and 101 to 200 to home
    ''' slots. S and 1 to 5 are kept, and any other character becomes N, including positions past
    ''' the end of a short string, where Mid returns an empty string.
    ''' </summary>
    Public Sub UpdateInj()
        Dim ctr As Short
        Dim ctr2 As String
        ctr2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYERSTATUS").InnerText.Trim
        For ctr = 1 To 200
            PlayerStatus(ctr) = Mid(ctr2, ctr, 1)
        Next
        For ctr = 1 To 200
            Select Case PlayerStatus(ctr)
                Case "S", "1", "2", "3", "4", "5"
                    PlayerStatus(ctr) = PlayerStatus(ctr)
                Case Else
                    PlayerStatus(ctr) = "N"
            End Select
        Next
        ' Slots whose player number is 0 are skipped. Each other player's record is read, the
        ' status field chosen by LeagueCurrentRecord is set, and the record is written back to the
        ' same record number.
        For ctr = 1 To 100
            If VisitNumber(ctr) <> 0 Then
                FileGet(PlayerNum, Player, VisitNumber(ctr))
                ' A LeagueCurrentRecord outside 1 to 5 matches no case, so the record is rewritten
                ' unchanged.
                Select Case LeagueCurrentRecord
                    Case 1
                        Player.League1Status = PlayerStatus(ctr)
                    Case 2
                        Player.League2Status = PlayerStatus(ctr)
                    Case 3
                        Player.League3Status = PlayerStatus(ctr)
                    Case 4
                        Player.League4Status = PlayerStatus(ctr)
                    Case 5
                        Player.League5Status = PlayerStatus(ctr)
                End Select
                FilePut(PlayerNum, Player, VisitNumber(ctr))
            End If
            If HomeNumber(ctr) <> 0 Then
                FileGet(PlayerNum, Player, HomeNumber(ctr))
                Select Case LeagueCurrentRecord
                    Case 1
                        ' Home slot ctr reads its status from position ctr + 100; for example,
                        ' slot 1 uses character 101.
                        Player.League1Status = PlayerStatus(ctr + 100)
                    Case 2
                        Player.League2Status = PlayerStatus(ctr + 100)
                    Case 3
                        Player.League3Status = PlayerStatus(ctr + 100)
                    Case 4
                        Player.League4Status = PlayerStatus(ctr + 100)
                    Case 5
                        Player.League5Status = PlayerStatus(ctr + 100)
                End Select
                FilePut(PlayerNum, Player, HomeNumber(ctr))
            End If
        Next
    End Sub
End Class
