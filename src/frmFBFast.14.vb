' Gamer resolves one play from start to finish, working through form-level fields it shares with
' the other routines. It first counts the play for every player on the field and shows the
' offense/defense matchup. It then lowers OffensePoints for a tired ball carrier and DefensePoints
' for a tired defender, and decides the matchup winner against D10. Next it runs Columchk and the
' Outcome routine chosen by PlayType. Finally it applies the penalty, turnover or first-down
' bookkeeping, and uses the Touchdown code to set the next possession, CommandButtonSituation and
' the scoreboard.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form

    Public Sub Gamer()
        ' DTrouble starts at zero by default and is only ever raised to 1, by the defender fatigue
        ' check further down.
        Dim DTrouble, GTrouble As Integer
        AbortStatsKeep = False
        RunbackPenalty = False
        Dim CountRoll, CheckMyRoll, PLUp, Temp As Integer
        PLUp = 0
        ' PLUp walks the eleven slots 0 through 10. Home player numbers sit above 100 and are
        ' shifted down by 100 to index HInTheGame, while visitor numbers index VInTheGame
        ' directly. For example, home player 107 is counted in HInTheGame(7).
        Do
            If OffensiveTeam.Trim = lblHome.Text.Trim Then
                If OffenseNumber(PLUp) - 100 <= 100 Then HInTheGame(OffenseNumber(PLUp) - 100) += 1
                If DefenseNumber(PLUp) <= 100 Then VInTheGame(DefenseNumber(PLUp)) += 1

            Else
                If DefenseNumber(PLUp) - 100 <= 100 Then HInTheGame(DefenseNumber(PLUp) - 100) += 1
                If OffenseNumber(PLUp) <= 100 Then VInTheGame(OffenseNumber(PLUp)) += 1

            End If
            PLUp = PLUp + 1
        Loop Until PLUp > 10


        lblResult.Text = ""
        DisplayPlayer = 0
        Stats.STPossession = OffensiveTeam
        OldDown = Down
        OldToGo = ToGo
        ' Clamping OffPlayer keeps it inside the eleven offense slots before it indexes
        ' OffenseName and OffenseNumber.
        If OffPlayer > 10 Then OffPlayer = 10

        lblOffenseMatch.Text = OffenseName(OffPlayer).Trim & " " & OffensePoints.ToString

        ' DefPlayer is encoded: below 11 is a direct slot, 11 means no defender, and 20 or more
        ' means slot DefPlayer-20 shown with "^2" (23 gives slot 3). Values 12 to 19 fall back to
        ' slot 10, and DefPlayer itself is rewritten to 10.
        Select Case DefPlayer
            Case Is < 11
                lblDefenseMatch.Text = DefenseName(DefPlayer) & "  " & DefensePoints.ToString

            Case 11
                lblDefenseMatch.Text = "None"

            Case Is >= 20

                Temp = DefPlayer - 20
                lblDefenseMatch.Text = DefenseName(Temp).Trim & "^2" & "  " & DefensePoints.ToString

            Case Else

                DefPlayer = 10
                lblDefenseMatch.Text = DefenseName(10).Trim & "  " & DefensePoints.ToString

        End Select

        Stats.STMatchupOffense = OffenseNumber(OffPlayer)

        ' Uses the same slot mapping as the label above, so the recorded matchup defender is the
        ' player who was displayed.
        Select Case DefPlayer
            Case Is < 11
                Stats.STMatchupDefense = DefenseNumber(DefPlayer).ToString
            Case 11
                Stats.STMatchupDefense = "None"

            Case Is >= 20

                Temp = DefPlayer - 20
                Stats.STMatchupDefense = DefenseNumber(Temp).ToString

            Case Else

                Stats.STMatchupDefense = DefenseNumber(10).ToString

        End Select
        ' This 1 to 5 roll is overwritten before it is read, at both of the later roll sites.
        CheckMyRoll = VB.Int(5 * VB.Rnd(1) + 1)
        CountRoll = 1
        ' CountRoll is the workload added for the carrier on this play: 1 by default, 2 for S, M
        ' or L plays, and 3 for other plays when the carrier's POS1 is not RB.
        If PlayType.Trim = "S" Or PlayType.Trim = "M" Or PlayType.Trim = "L" Then
            CountRoll = 2
        Else
            'If Rushing play, up count for backs other than RB
            If xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/POS1").InnerText.Trim <> "RB" Then CountRoll = 3
        End If



        ' After the increment, CountRoll holds the carrier's cumulative total for the game, not
        ' just this play's weight.
        If OffensiveTeam.Trim = lblHome.Text.Trim Then
            HomeCarries(OffenseNumber(Carrier) - 100) += CountRoll
            CountRoll = HomeCarries(OffenseNumber(Carrier) - 100)
        Else
            VisitCarries(OffenseNumber(Carrier)) += CountRoll
            CountRoll = VisitCarries(OffenseNumber(Carrier))
        End If
        ' TrackCarrierCarries counts consecutive plays by the same Carrier slot. Any change of
        ' slot restarts the streak at 1.
        If Carrier = TrackCarrier Then
            TrackCarrierCarries = TrackCarrierCarries + 1
        Else
            TrackCarrierCarries = 1
            TrackCarrier = Carrier
        End If
        ' Once the streak exceeds the carrier's FATIGUE plus 3, the whole streak length is added.
        ' For example, with FATIGUE 2 a sixth straight carry adds 6 to CountRoll.
        If TrackCarrierCarries > Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FATIGUE").InnerText.Trim) + 3 Then
            CountRoll = CountRoll + TrackCarrierCarries
        End If

        ' A higher FATIGUE value raises the thresholds, and each step down lowers all three by 3.
        ' Weather(0) is subtracted first. A value above 5, or a fractional one, matches no case
        ' and leaves GTrouble at 0. Example: FATIGUE 3, Weather(0) 0 and CountRoll 24 give a value
        ' above 22, so GTrouble is 2.
        Dim PlayerFatigue As Double = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FATIGUE").InnerText.Trim) - Weather(0)

        GTrouble = 0
        Select Case PlayerFatigue
            Case 5
                Select Case CountRoll
                    Case Is > 31
                        GTrouble = 3
                    Case Is > 28
                        GTrouble = 2
                    Case Is > 25

                        GTrouble = 1

                End Select
            Case 4
                Select Case CountRoll
                    Case Is > 28
                        GTrouble = 3
                    Case Is > 25
                        GTrouble = 2
                    Case Is > 22

                        GTrouble = 1
                End Select
            Case 3
                Select Case CountRoll
                    Case Is > 25
                        GTrouble = 3
                    Case Is > 22
                        GTrouble = 2
                    Case Is > 19
                        GTrouble = 1
                End Select
            Case 2
                Select Case CountRoll
                    Case Is > 22
                        GTrouble = 3
                    Case Is > 19
                        GTrouble = 2
                    Case Is > 16
                        GTrouble = 1
                End Select
            Case 1
                Select Case CountRoll
                    Case Is > 19
                        GTrouble = 3
                    Case Is > 16
                        GTrouble = 2
                    Case Is > 13
                        GTrouble = 1
                End Select

            Case Is <= 0
                Select Case CountRoll
                    Case Is > 16
                        GTrouble = 3
                    Case Is > 13
                        GTrouble = 2
                    Case Is > 10
                        GTrouble = 1
                End Select

        End Select
        ' The fatigue penalty is taken off before the matchup comparison, so a tired carrier makes
        ' an offensive win less likely.
        OffensePoints = OffensePoints - GTrouble
        ' When Carrier is 0, the status and carry changes are skipped. In quarters 1 to 3 every
        ' level sets status "B". From quarter 4 on, level 1 changes nothing, while levels 2 and 3
        ' set "K" and "F". The carry refunds are 3, 2 and 1 for levels 1, 2 and 3.
        If Carrier <> 0 Then
            Select Case GTrouble
                Case 1
                    If Quarter < 4 Then
                        PlayerStatus(OffenseNumber(Carrier)) = "B"
                        If OffensiveTeam = lblHome.Text.Trim Then HomeCarries(OffenseNumber(Carrier) - 100) += -3 Else VisitCarries(OffenseNumber(Carrier)) += -3
                    End If

                Case 2
                    If Quarter < 4 Then
                        PlayerStatus(OffenseNumber(Carrier)) = "B"
                    Else
                        PlayerStatus(OffenseNumber(Carrier)) = "K"
                    End If
                    If OffensiveTeam = lblHome.Text.Trim Then HomeCarries(OffenseNumber(Carrier) - 100) += -2 Else VisitCarries(OffenseNumber(Carrier)) += -2

                Case 3
                    If Quarter < 4 Then
                        PlayerStatus(OffenseNumber(Carrier)) = "B"
                    Else
                        PlayerStatus(OffenseNumber(Carrier)) = "F"
                    End If
                    If OffensiveTeam = lblHome.Text.Trim Then HomeCarries(OffenseNumber(Carrier) - 100) += -1 Else VisitCarries(OffenseNumber(Carrier)) += -1

            End Select
        End If

        Dim FT, ST As Double
        ' Only a real defender slot is checked. The defender's snap count comes from the side not
        ' on offense: with the visitor on offense it reads HInTheGame. The check also needs the
        ' offense's drive counter to be above 5. The snap limit is 30 plus 10 per fatigue point,
        ' so a value of 2 needs more than 50 snaps.
        If DefPlayer < 11 Then
            If OffensiveTeam = lblVisitor.Text.Trim Then
                If VisitDrive > 5 Then

                    FT = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/FATIGUE").InnerText.Trim) - Weather(0)
                    Select Case FT
                        Case Is <= 0
                            If HInTheGame(DefenseNumber(DefPlayer) - 100) > 30 Then DTrouble = 1
                        Case 1
                            If HInTheGame(DefenseNumber(DefPlayer) - 100) > 40 Then DTrouble = 1
                        Case 2
                            If HInTheGame(DefenseNumber(DefPlayer) - 100) > 50 Then DTrouble = 1
                        Case 3
                            If HInTheGame(DefenseNumber(DefPlayer) - 100) > 60 Then DTrouble = 1
                        Case 4
                            If HInTheGame(DefenseNumber(DefPlayer) - 100) > 70 Then DTrouble = 1
                        Case 5
                            If HInTheGame(DefenseNumber(DefPlayer) - 100) > 80 Then DTrouble = 1
                    End Select
                End If
            Else
                If HomeDrive > 5 Then

                    ST = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/FATIGUE").InnerText.Trim) - Weather(0)
                    Select Case ST
                        Case Is <= 0
                            If VInTheGame(DefenseNumber(DefPlayer)) > 30 Then DTrouble = 1
                        Case 1
                            If VInTheGame(DefenseNumber(DefPlayer)) > 40 Then DTrouble = 1
                        Case 2
                            If VInTheGame(DefenseNumber(DefPlayer)) > 50 Then DTrouble = 1
                        Case 3
                            If VInTheGame(DefenseNumber(DefPlayer)) > 60 Then DTrouble = 1
                        Case 4
                            If VInTheGame(DefenseNumber(DefPlayer)) > 70 Then DTrouble = 1
                        Case 5
                            If VInTheGame(DefenseNumber(DefPlayer)) > 80 Then DTrouble = 1
                    End Select
                End If
            End If

            ' In HurryUp the defender keeps his status, but the point penalty below still applies.
            If DTrouble = 1 And lblSpeedSetting.Text.Trim <> "HurryUp" Then PlayerStatus(DefenseNumber(DefPlayer)) = "K"

        End If

        DefensePoints = DefensePoints - DTrouble

        ' Added "Or DefPlayer = 11" to prevent Offense from having a won matchup when there is no defense.
        If D10 <= OffensePoints - DefensePoints Or DefPlayer = 11 Or DefensePoints <= 0 Then

            ' The offense wins when D10 is no more than the point margin. For example, with 7
            ' against 3 any D10 of 4 or less wins. It also wins when there is no defender or when
            ' DefensePoints has fallen to zero.
            lblOStar.Visible = True
            lblDStar.Visible = False

            ' A fresh roll means the fatigue remark shows on roughly one winning play in five, and
            ' only when GTrouble is non-zero.
            CheckMyRoll = VB.Int(VB.Rnd(1) * 5 + 1)
            If GTrouble <> 0 And CheckMyRoll = 5 Then
                Select Case GTrouble
                    Case 1
                        PlayByPlay = PlayByPlay & BC.Trim & " looks awfully tired out there."
                    Case 2
                        PlayByPlay = PlayByPlay & BC.Trim & " is trying to catch his breath."
                    Case 3
                        PlayByPlay = PlayByPlay & BC.Trim & " is really sucking air out there. Looks like he needs a breather!"
                End Select
            End If

            Stats.STMatchupWinner = OffenseNumber(OffPlayer)
            WinningPlayer = OffenseNumber(OffPlayer)
            ' WinningColumn takes the winner's rating, OffRating here and DefRating in the
            ' defensive branch.
            WinningColumn = OffRating

        Else

            lblOStar.Visible = False
            lblDStar.Visible = True
            CheckMyRoll = VB.Int(VB.Rnd(1) * 5 + 1)

            If GTrouble <> 0 And CheckMyRoll = 5 Then
                Select Case GTrouble
                    Case 1
                        PlayByPlay = PlayByPlay & BC.Trim & " looks awfully tired out there."
                    Case 2
                        PlayByPlay = PlayByPlay & BC.Trim & " is trying to catch his breath."
                    Case 3
                        PlayByPlay = PlayByPlay & BC.Trim & " is really sucking air out there. Looks like he needs a breather!"
                End Select
            End If
            ' DefPlayer 11 always produces an offensive win above, so this branch only sees real
            ' or remapped slots.
            Select Case DefPlayer
                Case Is < 11
                    Stats.STMatchupWinner = DefenseNumber(DefPlayer)
                    WinningPlayer = DefenseNumber(DefPlayer)
                Case Is >= 20
                    Temp = DefPlayer - 20
                    Stats.STMatchupWinner = DefenseNumber(Temp)
                    WinningPlayer = DefenseNumber(Temp)

                Case Else


                    Stats.STMatchupWinner = DefenseNumber(10)
                    WinningPlayer = DefenseNumber(10)
            End Select
            WinningColumn = DefRating

        End If

        If WinningColumn = Nothing Then MsgBox("WinningColumn = Nothing")
        ' A missing rating falls back to column "A" after the message is shown.
        If WinningColumn = Nothing Then WinningColumn = "A"

        ' A winner number of 0 falls back to the first offense slot.
        If WinningPlayer = 0 Then WinningPlayer = OffenseNumber(0)

        ' Plays of type "F" use OffRating no matter who won the matchup.
        If PlayType = "F" Then WinningColumn = OffRating

        OldYardLine = YardLine

        ' Columchk runs before every Outcome routine except OutcomeU. The OT2013 flags are only
        ' updated after an "F" play.
        Select Case PlayType.Trim

            Case "R", "D"
                Columchk()
                OutcomeR()

            Case "S", "M", "L"
                Columchk()
                OutcomeS()

            Case "K"
                Columchk()
                OutcomeK()

            Case "F"
                Columchk()
                OutcomeF()
                If OT2013(0) = True And OT2013(2) = True And Touchdown = 3 Then OT2013(3) = True


            Case "U"
                OutcomeU()
        End Select

        ' For a penalty, Touchdown 0 or 2 ends the method here without updating the scoreboard.
        ' Any other Touchdown value jumps to the scoring section.
        If PenaltyOnPlay = "Yes" Then

            PenltyNet()
            lblResult.Text = PlayByPlay
            OldPlayByPlay = PlayByPlay
            Select Case Touchdown
                Case 0
                    Exit Sub
                Case 2
                    Exit Sub
                Case Else
                    GoTo TDCheck
            End Select

        ElseIf Turnover = 1 Then

            ' A turnover records stats only when nothing scored. It then resets to 1st and 10,
            ' restores Normal speed and rebuilds the platoons.
            If OT2013(2) = True Then OT2013(2) = False
            If Touchdown = 0 AndAlso Not AbortStatsKeep Then StatsKeeper2()
            Down = 1
            ToGo = 10

            TimeUsedHuddle = 0
            lblSpeedSetting.Text = "Normal"


            StartingPlatoons()


            lblResult.Text = PlayByPlay
            lblResult.Visible = True
            OldPlayByPlay = PlayByPlay


        ElseIf Touchdown <> 4 Then
            ' The first-down bookkeeping is skipped when Touchdown is 4.
            OldYardLine = YardLine
            FirstDownNet()

        End If

        If Down = 4 And Touchdown = 0 Then PlayByPlay = PlayByPlay & " It's fourth down. "

        lblResult.Text = PlayByPlay & ExtraPlayByPlay & InjuryDescription & " "
        OldPlayByPlay = PlayByPlay & ExtraPlayByPlay & InjuryDescription & " "

' Only scoring or possession-change codes continue past this point. Touchdown 0 goes straight to
' the normal end-of-play path.
TDCheck:
        If Touchdown = 0 Then GoTo NoTD

        Dim OffensiveTeamOld As String

        Down = 1

        ' A Touchdown 4 with no time left in quarter 2 or 4 becomes 41, which is handled by Case
        ' Else below.
        If (Quarter = 2 Or Quarter = 4) And TimeRemaining <= 0 And Touchdown = 4 Then

            Touchdown = 41

        End If
        If Not AbortStatsKeep Then StatsKeeper2()
        ' Cleared so that the next play records stats unless it is suppressed again.
        AbortStatsKeep = False

        lblResult.Text = PlayByPlay & ExtraPlayByPlay & InjuryDescription & " "
        OldPlayByPlay = PlayByPlay & ExtraPlayByPlay & InjuryDescription & " "
        BeginString = ""
        OldYardageGained = YardageGained
        YardageGained = 0
        ' Touchdown 1 spots the ball at 98 for the home side or 2 for the visitor. Touchdown 3
        ' hands possession to the other side. Touchdown 5 clears the play state. Touchdown 10
        ' hands over possession and sets SafetyKO.
        Select Case Touchdown
            Case 0
                ScoreBoard()
                SaveGameSettings()
                Exit Sub


            Case 1

                If PenaltyOnPlay <> "Yes" Then

                    If OffensiveTeam = lblHome.Text Then
                        YardLine = 98
                        OldYardLine = 98
                        ToGo = 2
                        OffensiveTeamOld = lblHome.Text.Trim
                    Else
                        OffensiveTeamOld = lblVisitor.Text.Trim
                        YardLine = 2
                        OldYardLine = 2
                        ToGo = 2

                    End If

                    ' In quarters after the fourth with situation 999, any unequal score ends the
                    ' game here, before the next snap is set up.
                    If CommandButtonSituation = 999 And Quarter > 4 Then
                        If Val(lblVTotalScore.Text) <> Val(lblHTotalScore.Text) Then
                            ScoreBoard()
                            SaveGameSettings()
                            Exit Sub

                        End If
                    End If


                    CommandButtonSituation = 400


                End If


            Case 3
                If CommandButtonSituation = 999 Then
                    ScoreBoard()
                    SaveGameSettings()
                    Exit Sub
                End If
                If OffensiveTeam = lblHome.Text Then
                    OffensiveTeam = lblVisitor.Text.Trim
                    CommandButtonSituation = 100

                Else
                    OffensiveTeam = lblHome.Text.Trim
                    CommandButtonSituation = 100


                End If
                Turnover = 0


            Case 5

                YardageGained = 0
                OldYardageGained = YardageGained
                PenaltyOnPlay = "No"
                ScoreBoard()

                ' Resetting Touchdown and PlayType keeps this result from being treated as a score
                ' on the next pass.
                Touchdown = 0
                PlayType = ""


            Case 10

                If CommandButtonSituation = 999 Then
                    SaveGameSettings()
                    Exit Sub
                End If

                BeginString = ""
                OldYardageGained = YardageGained
                YardageGained = 0
                PenaltyOnPlay = "No"
                If OffensiveTeam = lblHome.Text Then
                    OffensiveTeam = lblVisitor.Text
                    CommandButtonSituation = 100
                Else
                    OffensiveTeam = lblHome.Text
                    CommandButtonSituation = 100
                End If

                ' Touchdown is set to 3 so the clearing test below keeps the play-by-play text.
                Touchdown = 3
                SafetyKO = "True"

            Case Else

                If PenaltyOnPlay = "Yes" Then

                    ' With the visitor on offense, this path exits before the scoreboard update
                    ' and before Turnover is cleared.
                    If OffensiveTeam = lblHome.Text Then
                        CommandButtonSituation = 400
                    Else
                        CommandButtonSituation = 400
                        Exit Sub
                    End If
                ElseIf EndOfGameMarker = "Yes" Then
                    ' At the game's end, the situation becomes 999, which the other branches check
                    ' to stop further play.
                    CommandButtonSituation = 999
                    ScoreBoard()
                    SaveGameSettings()
                    Exit Sub
                Else
                    TimeUsed = 0
                    TimeUsedHuddle = 0
                    If OffensiveTeam = lblHome.Text.Trim Then
                        OffensiveTeam = lblVisitor.Text.Trim
                        CommandButtonSituation = 100
                    Else
                        OffensiveTeam = lblHome.Text
                        CommandButtonSituation = 100
                    End If
                End If
                ' Setting Touchdown to 3 here also keeps PlayByPlay from being cleared below.
                Touchdown = 3

        End Select
        ' The text is cleared only in quarters 1 to 4 and only when the code is neither 1 nor 3.
        If Touchdown <> 1 And Touchdown <> 3 Then
            If Quarter < 5 Then PlayByPlay = ""
        End If
        ScoreBoard()
        GoTo NoTD3


NoTD:
        ' On the normal end-of-play path, the play text, extra text and injury text are shown on
        ' separate lines.
        lblResult.Text = PlayByPlay & vbCrLf & ExtraPlayByPlay & vbCrLf & InjuryDescription & " "
        OldYardageGained = YardageGained
        YardageGained = 0
        PenaltyOnPlay = "No"
        ScoreBoard()
        If CommandButtonSituation = 999 Then
            SaveGameSettings()
            Exit Sub
        End If

        ' Any situation other than 100 or 101 is reset to 1. Situation 999 has already exited
        ' above.
        If CommandButtonSituation <> 100 And CommandButtonSituation <> 101 And CommandButtonSituation <> 999 Then CommandButtonSituation = 1

NoTD3:
        ' Both the normal path and the scoring path end here, so Turnover never carries into the
        ' next play through these routes.
        Turnover = 0
    End Sub
End Class
