' Applies each play's result to the game state held on this form. FirstDownNet moves the ball by
' the yards gained plus penalty yards, with the home team driving toward 100 and the visitor
' toward 0. It detects touchdowns, two-point tries, safeties and touchbacks, updates the quarter
' and total score labels, then sets down and distance and switches possession on downs.
' StartingPlatoons loads the new offense's and defense's opening packages from xmlStats and is
' called on each turnover on downs. ThrowDice refills the shared dice fields. Scoring paths exit
' early, so StatsKeeper2 and the OldYardLine update run only when Touchdown is 0.
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    Sub FirstDownNet()

        ' Keeps the down and distance from before the play, since the code below overwrites Down
        ' and ToGo.
        OldDown = Down
        OldToGo = ToGo
        ' Home possession: gains add to YardLine, so passing 99 means reaching the visitor's goal
        ' line.
        If OffensiveTeam = lblHome.Text.Trim Then
            If YardLine + YardageGained + PenaltyYards > 99 Then
                ' Caps the gain at the distance to the goal. For example, YardLine 95 with a
                ' 7-yard gain gives 102, which is over 99, so YardageGained becomes 5.
                YardageGained = 100 - YardLine
                If PlayType = "K" Then KOReturnResult = YardageGained
                ' Touchdown still 0 means nothing has been scored yet, so this is the six-point
                ' touchdown. Any other value sends the play to the 2-point branch below.
                If Touchdown = 0 Then
                    ExtraPlayByPlay = vbCrLf & "Touchdown!!!"
                    Touchdown = 1
                    If OT2013(2) = True Then OT2013(2) = False
                    Stats.STFirstDownTouchDown = "TD"
                    Down = 1
                    Select Case Quarter
                        Case 1
                            ' Val reads the label's current number, and the sum is written back as
                            ' text. Quarter 5 has its own label set, so overtime points are kept
                            ' apart from the fourth quarter.
                            lblHQ1Score.Text = Val(lblHQ1Score.Text) + 6
                        Case 2
                            lblHQ2Score.Text = Val(lblHQ2Score.Text) + 6
                        Case 3
                            lblHQ3Score.Text = Val(lblHQ3Score.Text) + 6
                        Case 4
                            lblHQ4Score.Text = Val(lblHQ4Score.Text) + 6
                        Case 5
                            lblHQ5Score.Text = Val(lblHQ5Score.Text) + 6
                    End Select
                    'Add 1 second for kick try, but not tryconversion attempts.
                    If TimeUsed > 1 Then TimeUsed = TimeUsed - 1
                    ' Clears the huddle time so the try starts with no huddle time carried over.
                    TimeUsedHuddle = 0
                Else
                    ExtraPlayByPlay = vbCrLf & "The 2-point conversion is good!!!"
                    Stats.STFirstDownTouchDown = "2P"
                    Select Case Quarter
                        Case 1
                            lblHQ1Score.Text = Val(lblHQ1Score.Text) + 2
                        Case 2
                            lblHQ2Score.Text = Val(lblHQ2Score.Text) + 2
                        Case 3
                            lblHQ3Score.Text = Val(lblHQ3Score.Text) + 2
                        Case 4
                            lblHQ4Score.Text = Val(lblHQ4Score.Text) + 2
                        Case 5
                            lblHQ5Score.Text = Val(lblHQ5Score.Text) + 2
                    End Select
                End If
                ' Both totals are rebuilt from all five quarter labels rather than incremented, so
                ' they always match the per-quarter figures.
                lblVTotalScore.Text = Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)
                lblHTotalScore.Text = Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)
                TimeUsedHuddle = 0
                ' Leaving here skips the down-and-distance logic, StatsKeeper2 and the OldYardLine
                ' update for a scoring play.
                Exit Sub
            End If
            ' The ball would end behind the home team's own goal line: a touchback on a turnover,
            ' otherwise a safety.
            If YardLine + YardageGained + PenaltyYards < 1 Then
                If Turnover = 1 Then
                    YardageGained = 0
                    ReturnYards = 0
                    ExtraPlayByPlay = vbCrLf & "Touchback!"
                    ' After a touchback, processing continues to the down-and-distance logic with
                    ' the ball at GameOption.TouchbackOther.
                    YardLine = GameOption.TouchbackOther
                Else
                    ' Records the loss as exactly reaching the goal line. For example, YardLine 3
                    ' gives YardageGained -3.
                    YardageGained = 0 - YardLine
                    ExtraPlayByPlay = vbCrLf & "Safety!!!"
                    Stats.STFirstDownTouchDown = "SF"
                    ' Setting Touchdown to 10 marks a safety with a value distinct from 1
                    ' (touchdown). Like other nonzero values, it blocks the Down increment and
                    ' StatsKeeper2.
                    Touchdown = 10
                    If OT2013(2) = True Then OT2013(2) = False
                    Select Case Quarter
                        Case 1
                            ' A safety scores for the defence, here the visitor, so the visitor's
                            ' quarter label gets the 2 points.
                            lblVQ1Score.Text = Val(lblVQ1Score.Text) + 2
                        Case 2
                            lblVQ2Score.Text = Val(lblVQ2Score.Text) + 2
                        Case 3
                            lblVQ3Score.Text = Val(lblVQ3Score.Text) + 2
                        Case 4
                            lblVQ4Score.Text = Val(lblVQ4Score.Text) + 2
                        Case 5
                            lblVQ5Score.Text = Val(lblVQ5Score.Text) + 2
                    End Select
                    'Subtract 1 second when a safety is shown below. 12-11-12
                    If TimeUsed > 1 Then TimeUsed = TimeUsed - 1
                    lblVTotalScore.Text = Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)
                    lblHTotalScore.Text = Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)
                    TimeUsedHuddle = 0
                    Exit Sub
                End If
            End If
            ' A PenaltyYards value of exactly 30 leaves the ball spot unchanged but still counts
            ' toward ToGo on the next line.
            If PenaltyYards <> 30 Then YardLine = YardLine + YardageGained + PenaltyYards
            ' ToGo shrinks by the net gain. For example, ToGo 3 with a 5-yard gain gives -2, which
            ' earns a first down below.
            ToGo = ToGo - (YardageGained + PenaltyYards)
            'New code 12-10-12.
            If Touchdown = 2 Then
                Stats.STFirstDownTouchDown = "2N"
            End If
            ' Kicks ("K") and plays typed "U" never earn a first down here, even when ToGo drops
            ' below 1.
            If ToGo < 1 And (PlayType <> "K" And PlayType <> "U") Then
                Down = 1
                If OffensiveTeam = lblHome.Text Then
                    ' Goal to go: inside the 90 the distance is the yards left to 100. For
                    ' example, YardLine 94 gives ToGo 6.
                    If YardLine > 90 Then
                        ToGo = 100 - YardLine
                    Else
                        ToGo = 10
                    End If
                Else
                    ' For the visitor the goal is at 0, so the distance near the goal is YardLine
                    ' itself.
                    If YardLine < 10 Then
                        ToGo = YardLine
                    Else
                        ToGo = 10
                    End If
                End If
                ' The first-down call is suppressed for formations 14 and 15 and when the turnover
                ' result is "I".
                If OFormation <> 14 And OFormation <> 15 And Stats.STTurnoverResult <> "I" Then
                    ExtraPlayByPlay = vbCrLf & "First Down!!!"
                    Stats.STFirstDownTouchDown = "FD"
                End If
            Else
                ' Blanks the play's first-down/score flag only when nothing was scored, so "2N" or
                ' a score flag set earlier survives.
                If Touchdown = 0 Then
                    Stats.STFirstDownTouchDown = ""
                End If
                ' DownInfluence decides the down when the line to gain was not reached: 0 keeps
                ' the same down, 1 grants a fresh first down, and 2 advances it. Any other value
                ' leaves Down as it was.
                Select Case DownInfluence
                    Case 0
                        Down = Down 'Don't reset the down or increment it.
                    Case 1
                        Down = 1 'Reset the down, but keep the togo at one.
                        If OffensiveTeam = lblHome.Text Then
                            If YardLine > 90 Then
                                ToGo = 100 - YardLine
                            Else
                                ToGo = 10
                            End If
                        Else
                            If YardLine < 10 Then
                                ToGo = YardLine
                            Else
                                ToGo = 10
                            End If
                        End If
                        'Explicitly added interception 12-22-10.
                        If OFormation <> 14 And OFormation <> 15 And Stats.STTurnoverResult <> "I" Then
                            ExtraPlayByPlay = vbCrLf & "First Down!!!"
                            Stats.STFirstDownTouchDown = "FD"
                        End If
                    Case 2
                        Down = Down + 1 'Increment the Down.
                        ' When Touchdown is nonzero the increment is taken back, so a scoring play
                        ' does not also use up a down.
                        Select Case Touchdown
                            Case 0
                                'Do nothing.
                            Case Else
                                Down = Down - 1 'This fixes that spurious next down cutting free if a touchdown is scored in the playbook.
                        End Select
                End Select
            End If
            ' A fifth down, except on "U" plays, hands the ball to the visitor at the current spot
            ' with a fresh first-and-10 or goal-to-go.
            If Down > 4 And PlayType <> "U" Then
                Turnover = 1
                TimeUsedHuddle = 0
                OffensiveTeam = lblVisitor.Text.Trim
                lblSpeedSetting.Text = "Normal"
                Down = 1
                ' OffensiveTeam has just been set to the visitor, so this normally takes the Else
                ' branch and measures goal-to-go from 0.
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine > 90 Then 'Was "YardLine < 10".
                        ToGo = 100 - YardLine
                    Else
                        ToGo = 10
                    End If
                Else
                    If YardLine < 10 Then 'Was "YardLine > 90".
                        ToGo = YardLine
                    Else
                        ToGo = 10
                    End If
                End If
                ' Must follow the OffensiveTeam change, because StartingPlatoons picks the team
                ' data by whoever now has the ball.
                StartingPlatoons()
                PlayByPlay &= "  And " & lblHome.Text.Trim & " turns the ball over on downs."
                lblSpeedSetting.Text = "Normal"
            End If
        Else 'Visitor in Possession.
            ' Visitor possession mirrors the home logic: gains subtract from YardLine, so dropping
            ' below 1 means reaching the home goal line.
            If YardLine - YardageGained - PenaltyYards < 1 Then
                ' Caps the gain at the distance to the goal. For example, YardLine 4 with a 6-yard
                ' gain gives -2, so YardageGained becomes 4.
                YardageGained = YardLine
                If PlayType = "K" Then KOReturnResult = YardageGained
                If Touchdown = 0 Then
                    ExtraPlayByPlay = vbCrLf & "Touchdown!!!"
                    'Changed text from TO to TD 7-20-12.
                    Stats.STFirstDownTouchDown = "TD"
                    Touchdown = 1
                    If OT2013(2) = True Then OT2013(2) = False
                    Down = 1
                    Select Case Quarter
                        Case 1
                            lblVQ1Score.Text = Val(lblVQ1Score.Text) + 6
                        Case 2
                            lblVQ2Score.Text = Val(lblVQ2Score.Text) + 6
                        Case 3
                            lblVQ3Score.Text = Val(lblVQ3Score.Text) + 6
                        Case 4
                            lblVQ4Score.Text = Val(lblVQ4Score.Text) + 6
                        Case 5
                            lblVQ5Score.Text = Val(lblVQ5Score.Text) + 6
                    End Select
                    'Add 1 second for kick try, but not tryconversion attempts.
                    If TimeUsed > 1 Then TimeUsed = TimeUsed - 1
                    TimeUsedHuddle = 0
                Else
                    ' Any nonzero Touchdown makes this play a try worth 2 points to the visitor.
                    ExtraPlayByPlay = vbCrLf & "He's in for two!!!"
                    Stats.STFirstDownTouchDown = "2P"
                    Select Case Quarter
                        Case 1
                            lblVQ1Score.Text = Val(lblVQ1Score.Text) + 2
                        Case 2
                            lblVQ2Score.Text = Val(lblVQ2Score.Text) + 2
                        Case 3
                            lblVQ3Score.Text = Val(lblVQ3Score.Text) + 2
                        Case 4
                            lblVQ4Score.Text = Val(lblVQ4Score.Text) + 2
                        Case 5
                            lblVQ5Score.Text = Val(lblVQ5Score.Text) + 2
                    End Select
                End If
                lblVTotalScore.Text = Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)
                lblHTotalScore.Text = Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)
                TimeUsedHuddle = 0
                Exit Sub
            End If
            ' Over 99 is behind the visitor's own goal line: a touchback on a turnover, otherwise
            ' a safety for the home team.
            If YardLine - YardageGained - PenaltyYards > 99 Then
                If Turnover = 1 Then
                    ExtraPlayByPlay = vbCrLf & "Touchback!"
                    YardageGained = 0
                    ReturnYards = 0
                    ' Mirrors the home touchback spot, measured from the visitor's end. For
                    ' example, a TouchbackOther of 20 puts the ball at 80.
                    YardLine = 100 - GameOption.TouchbackOther
                Else
                    ' Records the loss to the goal line as a negative gain. For example, YardLine
                    ' 98 gives -2.
                    YardageGained = YardLine - 100
                    ExtraPlayByPlay = vbCrLf & "Safety!!!"
                    Stats.STFirstDownTouchDown = "SF"
                    Touchdown = 10
                    If OT2013(2) = True Then OT2013(2) = False
                    Select Case Quarter
                        Case 1
                            ' The safety's 2 points go to the home team's quarter label.
                            lblHQ1Score.Text = Val(lblHQ1Score.Text) + 2
                        Case 2
                            lblHQ2Score.Text = Val(lblHQ2Score.Text) + 2
                        Case 3
                            lblHQ3Score.Text = Val(lblHQ3Score.Text) + 2
                        Case 4
                            lblHQ4Score.Text = Val(lblHQ4Score.Text) + 2
                        Case 5
                            lblHQ5Score.Text = Val(lblHQ5Score.Text) + 2
                    End Select
                    'Subtract 1 second when a safety is shown below. 12-11-12
                    If TimeUsed > 1 Then TimeUsed = TimeUsed - 1
                    lblVTotalScore.Text = Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)
                    lblHTotalScore.Text = Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)
                    TimeUsedHuddle = 0
                    Exit Sub
                End If
            End If
            ' As in the home branch, a PenaltyYards of 30 does not move the ball spot.
            If PenaltyYards <> 30 Then
                YardLine = YardLine - YardageGained - PenaltyYards
            End If
            ToGo = ToGo - (YardageGained + PenaltyYards)
            'New code 12-10-12.
            If Touchdown = 2 Then
                Stats.STFirstDownTouchDown = "2N"
            End If
            ' PlayType is trimmed here before comparing, while the home branch compares it
            ' untrimmed.
            If ToGo < 1 And (PlayType.Trim <> "K" And PlayType.Trim <> "U") Then
                Down = 1
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine > 90 Then
                        ToGo = 100 - YardLine
                    Else
                        ToGo = 10
                    End If
                Else
                    If YardLine < 10 Then
                        ToGo = YardLine
                    Else
                        ToGo = 10
                    End If
                End If
                'Added the " And STTurnoverResult <> "I" :" statement on 10-18-10.
                If OFormation <> 14 And Stats.STTurnoverResult <> "I" Then
                    ExtraPlayByPlay = vbCrLf & "First Down!!!"
                    Stats.STFirstDownTouchDown = "FD"
                End If
            Else
                If Touchdown = 0 Then
                    Stats.STFirstDownTouchDown = ""
                End If
                Select Case DownInfluence
                    Case 0
                        Down = Down 'Don't reset the down or increment it.
                    Case 1
                        Down = 1 'Reset the down, but keep the ToGo at one.
                        If OffensiveTeam = lblHome.Text.Trim Then
                            If YardLine > 90 Then
                                ToGo = 100 - YardLine
                            Else
                                ToGo = 10
                            End If
                        Else
                            If YardLine < 10 Then
                                ToGo = YardLine
                            Else
                                ToGo = 10
                            End If
                        End If
                        'Explicitly added interception 12-22-10.
                        If OFormation <> 14 And Stats.STTurnoverResult <> "I" Then
                            ExtraPlayByPlay = vbCrLf & "First Down!!!"
                            Stats.STFirstDownTouchDown = "FD"
                        End If
                    Case 2
                        Down = Down + 1 'Increment the down.
                        Select Case Touchdown
                            Case 0
                                'Do nothing.
                            Case Else
                                ' Undoes the increment when Touchdown is nonzero, so no extra down
                                ' is charged on a scoring play.
                                Down = Down - 1 'Turnovers on downs and touchdowns, don't cough up two downs.  This fixes that spurious next down cutting free if a touchdown is scored in the playbook.
                        End Select
                End Select
            End If
            ' A fifth down switches possession to the home team and reloads the starting packages.
            If Down > 4 And PlayType <> "U" Then
                Turnover = 1
                TimeUsedHuddle = 0
                OffensiveTeam = lblHome.Text.Trim
                Down = 1
                ' OffensiveTeam is now the home team, so this takes the first branch and measures
                ' goal-to-go toward 100.
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine > 90 Then 'Was "YardLine < 10" (weird) 4-25-12.
                        ToGo = 100 - YardLine
                    Else
                        ToGo = 10
                    End If
                Else
                    If YardLine < 10 Then 'Was "YardLine > 90" (100 - YardLine was correct) 4-25-12.
                        ToGo = YardLine
                    Else
                        ToGo = 10
                    End If
                End If
                StartingPlatoons()
                PlayByPlay = PlayByPlay & "  And " & lblVisitor.Text & " turns the ball over on downs."
                lblSpeedSetting.Text = "Normal" 'Hurry-up offense is off when a turnover occurs.
            End If
        End If
        ' Reached only by plays that did not score, so kickoffs end up recording ReturnYards
        ' rather than the value set before the touchdown exit.
        If PlayType = "K" Then KOReturnResult = ReturnYards
        ' After a "U" or "K" play, a first down is always set to 10 yards, overriding any
        ' goal-to-go distance computed above.
        If (PlayType = "U" Or PlayType = "K") AndAlso Down = 1 Then ToGo = 10
        ' Stats are kept only when Touchdown is 0. A turnover also clears OT2013(2) before
        ' StatsKeeper2 runs.
        If Touchdown = 0 Then
            If Turnover = 1 And OT2013(2) = True Then
                OT2013(2) = False
            End If
            StatsKeeper2()
        End If
        ' Stores the final spot so it can be compared on the next play.
        OldYardLine = YardLine
    End Sub

    Sub StartingPlatoons()

        ' The home offense reads TEAMDATA[2] for offense and TEAMDATA[1] for defense, so the home
        ' team's data sits in the second TEAMDATA node.
        If OffensiveTeam.Trim = lblHome.Text.Trim Then
            ' Val turns missing digits or non-numeric text into 0, which falls through the Select
            ' below without setting OFormation.
            OPackage = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/INITIALOFFENSE").InnerText.Trim)
            DPackage = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/INITIALDEFENSE").InnerText.Trim)
        Else
            OPackage = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/INITIALOFFENSE").InnerText.Trim)
            DPackage = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/INITIALDEFENSE").InnerText.Trim)
        End If

        ' The defensive formation number is one above the stored package. For example, package 2
        ' gives formation 3.
        DFormation = DPackage + 1

        ' Maps the stored offensive choice 1 to 6 onto a package and formation pair. For example,
        ' 2 becomes package 5 with formation 2. Values outside 1 to 6 keep the raw package and
        ' leave OFormation as it was.
        Select Case OPackage
            Case 1
                OPackage = 1
                OFormation = 1
            Case 2
                OPackage = 5
                OFormation = 2
            Case 3
                OPackage = 2
                OFormation = 3
            Case 4
                OPackage = 2
                OFormation = 4
            Case 5
                OPackage = 4
                OFormation = 5
            Case 6
                OPackage = 3
                OFormation = 6
        End Select

    End Sub

    Sub ThrowDice()

        ' Randomize with no argument reseeds Rnd from the system timer before each throw.
        Randomize()
        ' Int floors the scaled value, giving 1 to 20.
        D20 = Int(Rnd() * 20 + 1)
        ' Without the +1 this die runs from 0 to 9.
        D10 = Int(Rnd() * 10)
        D6a = Int(Rnd() * 6 + 1)
        D6b = Int(Rnd() * 6 + 1)
        ' D6 holds the sum of the two six-sided dice, 2 to 12, with 7 most likely and 2 and 12
        ' least likely.
        D6 = D6a + D6b

    End Sub

End Class
