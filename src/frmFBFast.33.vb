' Resolves an unusual pass-play outcome by rolling two dice and applying the scripted result for
' that total to the shared game state in GlobalBritero and the stats record in StatsBritero. Each
' branch sets the yardage, the players involved, any penalty or result code, and appends narration
' to PlayByPlay, tagging the branch in WeirdPlayPBP. The method returns nothing, so later
' processing reads those shared fields. Afterwards, unless the branch returned early, a touchdown
' flagged in the stats moves the yard line and adds six points to the scoring side's label for the
' current quarter.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form
    Sub WeirdPass()
        Dim WeirdPlay As Short
        Dim P13 As Short
        ' Each Int(Rnd(1) * 6 + 1) is a die from 1 to 6, so the sum runs 2 to 12 and is weighted
        ' toward the middle: 7 comes up in 6 of 36 rolls, while 2 and 12 each come up in only 1.
        WeirdPlay = Int(Rnd(1) * 6 + 1) + Int(Rnd(1) * 6 + 1)
        Select Case WeirdPlay

            Case 2
                ' The fumble-return touchdown happens only when the trimmed offensive rating is
                ' "C". Any other rating gives a zero-yard result with code "46" and no added
                ' narration.
                If GlobalBritero.OffRating.Trim = "C" Then
                    WeirdPlayPBP = "P2"
                    ' Until it is reassigned at the end of this branch, Returner holds a defensive
                    ' slot index from ProximityFinder, not a jersey number, so DefenseNumber and
                    ' DefenseName can index with it.
                    GlobalBritero.Returner = ProximityFinder(GlobalBritero.OZone(GlobalBritero.Carrier))
                    GlobalBritero.YardageGained = -5
                    StatsBritero.Stats.STPlayType = "R"
                    GlobalBritero.PlayType = "R"
                    StatsBritero.Stats.STPassResult = " "
                    ' Possession flips here, so the scoring block at the end credits the six
                    ' points to the team that was on defense. Home offense moves toward 100, so a
                    ' visiting returner runs toward 0. Example: YardLine 40 gives 35 return yards.
                    ' YardLine 4 gives 4 \ 2 + 1 = 3.
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                        GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
                        GlobalBritero.ReturnYards = GlobalBritero.YardLine - 5
                        If GlobalBritero.YardLine <= 5 Then GlobalBritero.ReturnYards = (GlobalBritero.YardLine \ 2) + 1
                    Else
                        GlobalBritero.OffensiveTeam = lblHome.Text.Trim
                        ' The mirror case: YardLine 30 gives 100 - 30 - 5 = 65. YardLine 97 gives
                        ' (3 \ 2) + 1 = 2.
                        GlobalBritero.ReturnYards = 100 - GlobalBritero.YardLine - 5
                        If GlobalBritero.YardLine >= 95 Then GlobalBritero.ReturnYards = ((100 - GlobalBritero.YardLine) \ 2) + 1
                    End If
                    ' Keeps the recorded return at least one yard whatever the computed value.
                    If GlobalBritero.ReturnYards < 1 Then GlobalBritero.ReturnYards = 1
                    StatsBritero.Stats.STReturnResult = GlobalBritero.ReturnYards
                    StatsBritero.Stats.STTurnoverResult = "F"
                    StatsBritero.Stats.STReturner = GlobalBritero.DefenseNumber(GlobalBritero.Returner)
                    GlobalBritero.Touchdown = 1
                    StatsBritero.Stats.STFirstDownTouchDown = "TD"

                    GlobalBritero.ExtraPlayByPlay = GlobalBritero.ExtraPlayByPlay & " Touchdown!!!"

                    ' The -5 set above is cleared to zero, so the final block leaves YardLine
                    ' unchanged for this touchdown.
                    GlobalBritero.YardageGained = 0
                    GlobalBritero.Down = 1
                    GlobalBritero.TimeUsed = 1

                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "The ball is thrown behind " & GlobalBritero.BC & "." & vbCrLf & "That's a live ball!" & vbCrLf & "Picked up by " & GlobalBritero.DefenseName(GlobalBritero.Returner) & "..." & vbCrLf & "he's going to score!"

                    ' This must come after the narration line, which still needs the slot index
                    ' for DefenseName. From here on Returner holds the jersey number.
                    GlobalBritero.Returner = GlobalBritero.DefenseNumber(GlobalBritero.Returner)
                Else
                    GlobalBritero.YardageGained = 0
                    GlobalBritero.ResultNumber = "46"
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ""
                End If
            Case 3
                WeirdPlayPBP = "P3"
                ' Slot 0 is the player narrated as the passer elsewhere in this method. Here he
                ' becomes the ball carrier and gains 1 to 10 yards.
                GlobalBritero.Carrier = 0
                GlobalBritero.YardageGained = Int(Rnd(1) * 10 + 1)
                GlobalBritero.BC = GlobalBritero.OffenseName(0)

                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball is batted straight back to " & GlobalBritero.BC & "!" & vbCrLf & "He hustles forward for a gain of " & GlobalBritero.YardageGained.ToString & "!" & vbCrLf & "How about that..." & vbCrLf & "he caught his own pass!"


            Case 4
                WeirdPlayPBP = "P4"
                GlobalBritero.YardageGained = 0
                ' Gives the same zero-yard "46" result as a non-"C" total of 2. Only the narration
                ' differs.
                GlobalBritero.ResultNumber = "46"

                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball is thrown..." & vbCrLf & "hits the ref right in the head! "

            Case 5
                WeirdPlayPBP = "P5"
                GlobalBritero.YardageGained = 0
                GlobalBritero.PenaltyOnPlay = "Yes"
                ' No yardage is applied here. The outcome rests on PenaltyOnPlay and the code "99"
                ' for whatever code reads them later.
                PenaltyNumber = "99"

                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.OffenseName(0) & " is back to throw..." & vbCrLf & "can't find anyone open..." & vbCrLf & "he's under pressure..." & vbCrLf & "throws the ball away.  Here come the flags...intentional grounding!" & vbCrLf & "That's a big penalty and a loss of down! "


            Case 6
                WeirdPlayPBP = "P6"
                ' Gains 20 to 29 yards. In each direction the gain is capped at the goal line.
                ' Home example: YardLine 85 with a roll of 25 gives 110, so the gain becomes 15.
                ' Visitor example: YardLine 12 with a roll of 20 gives -8, so the gain becomes 12.
                GlobalBritero.YardageGained = 20 + Int(Rnd(1) * 10)
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained >= 100 Then
                        GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine

                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.OffenseName(0) & " is back to throw..." & vbCrLf & "hits " & GlobalBritero.OffenseName(GlobalBritero.Carrier) & " in stride!" & vbCrLf & "Tackled in the end zone!" & vbCrLf & "Oh, now he's pointing his finger at the defender..." & vbCrLf & "and here come the flags!" & vbCrLf & "That penalty will be taken care of on the kickoff."


                        StatsBritero.Stats.STFirstDownTouchDown = "TD"
                        GlobalBritero.ExtraPlayByPlay = GlobalBritero.ExtraPlayByPlay & " Touchdown!!!"
                        GlobalBritero.Down = 1
                        GlobalBritero.TimeUsed = 1
                        ' The -15 is kept in PenaltyEnforcedKO for the kickoff rather than applied
                        ' to this play.
                        PenaltyEnforcedKO = -15
                    Else
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.OffenseName(0) & " is back to throw..." & vbCrLf & "hits " & GlobalBritero.OffenseName(GlobalBritero.Carrier) & " in stride!" & vbCrLf & "Tackled after a nice gain!" & vbCrLf & "Oh, now he spikes the ball at the feet of a defender..." & vbCrLf & "and here come the flags! "
                        GlobalBritero.PenaltyOnPlay = "Yes"
                        PenaltyNumber = "28"
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained <= 0 Then
                        GlobalBritero.YardageGained = GlobalBritero.YardLine

                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.OffenseName(0) & " is back to throw..." & vbCrLf & "hits " & GlobalBritero.OffenseName(GlobalBritero.Carrier) & " in stride!" & vbCrLf & "Tackled in the end zone!" & vbCrLf & "Oh, now he's shooting the moon to the crowd..." & vbCrLf & "and here come the flags!" & vbCrLf & "That penalty will be taken care of on the kickoff."
                        StatsBritero.Stats.STFirstDownTouchDown = "TD"
                        GlobalBritero.ExtraPlayByPlay = GlobalBritero.ExtraPlayByPlay & " Touchdown!!!"
                        GlobalBritero.Down = 1
                        GlobalBritero.TimeUsed = 1
                        PenaltyEnforcedKO = -15
                    Else
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.OffenseName(0) & " is back to throw..." & vbCrLf & "hits " & GlobalBritero.OffenseName(GlobalBritero.Carrier) & " in stride!" & vbCrLf & "Tackled after a nice gain!" & vbCrLf & "Oh, now he's pointing his finger at the crowd..." & vbCrLf & "and here come the flags! "
                        GlobalBritero.PenaltyOnPlay = "Yes"
                        PenaltyNumber = "28"
                    End If
                End If
                ' Returning here skips the scoring block at the end. In either direction this
                ' branch changes neither YardLine nor a quarter score label.
                Exit Sub

            Case 7
                WeirdPlayPBP = "P7"
                GlobalBritero.YardageGained = 0
                GlobalBritero.ResultNumber = "46"
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball is thrown..." & vbCrLf & "incomplete." & vbCrLf & "There appears to be a fight going on..." & vbCrLf & "oh my!  Punches thrown!" & vbCrLf & vbCrLf
                ' Picks one of the offensive slots 0 through 10 at random. The ejected defender is
                ' whoever ProximityFinder reports nearest to that player's zone.
                P13 = Int(Rnd(1) * 11)
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Looks like there'll be some ejections here. " & GlobalBritero.OffenseName(P13) & " is out and so is " & GlobalBritero.DefenseName(ProximityFinder(GlobalBritero.OZone(P13))) & "." & vbCrLf & "Not sure what set that off."
                ' PlayerStatus is indexed by jersey number, not slot, so both slot indexes go
                ' through OffenseNumber and DefenseNumber. Each player is marked "G".
                GlobalBritero.PlayerStatus(GlobalBritero.OffenseNumber(P13)) = "G"
                GlobalBritero.PlayerStatus(GlobalBritero.DefenseNumber(ProximityFinder(GlobalBritero.OZone(P13)))) = "G"
                ' The label changes only when it reads exactly "HurryUp". After the period is
                ' added it no longer matches, so later ejections leave it alone.
                If lblSpeedSetting.Text = "HurryUp" Then lblSpeedSetting.Text = "HurryUp."

            Case 8
                WeirdPlayPBP = "P8"
                GlobalBritero.YardageGained = 0
                PenaltyNumber = "28"
                GlobalBritero.PenaltyOnPlay = "Yes"
' Redraws until the chosen defender's DZone is 7 or less. The loop ends only if at least one of
' slots 0 to 10 meets that.
Line8:          P13 = Int(Rnd(1) * 11)
                If GlobalBritero.DZone(P13) > 7 Then GoTo Line8

                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball is thrown..." & vbCrLf & "incomplete." & vbCrLf & GlobalBritero.OffenseName(0) & " was just drilled into the ground by " & GlobalBritero.DefenseName(P13) & " after the play!" & vbCrLf & "He's hurt." & vbCrLf & GlobalBritero.DefenseName(P13) & " is going to be thrown out of this one."
                GlobalBritero.PlayerStatus(GlobalBritero.OffenseNumber(0)) = "G"
                GlobalBritero.PlayerStatus(GlobalBritero.DefenseNumber(P13)) = "G"
                If lblSpeedSetting.Text = "HurryUp" Then lblSpeedSetting.Text = "HurryUp."

            Case 9
                WeirdPlayPBP = "P9"
                ' Gains are 20 to 29 for "S", 30 to 39 for "M" and 40 to 49 for "L". For any other
                ' PlayType, YardageGained keeps whatever value it already had.
                Select Case GlobalBritero.PlayType
                    Case "S"
                        GlobalBritero.YardageGained = 20 + Int(Rnd(1) * 10)
                    Case "M"
                        GlobalBritero.YardageGained = 30 + Int(Rnd(1) * 10)
                    Case "L"
                        GlobalBritero.YardageGained = 40 + Int(Rnd(1) * 10)
                End Select
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " What's this? " & GlobalBritero.DefenseName(10) & " is walking off the field!" & vbCrLf & "There are only 10 defenders out there!" & vbCrLf & GlobalBritero.OffenseName(0) & " sees it..." & vbCrLf & "nice gain! "

            Case 10
                WeirdPlayPBP = "P10"
                ' The ball goes to offensive slot 3 for 10 to 19 yards. IntendedReceiver is used
                ' only to name who took the hit.
                GlobalBritero.Carrier = 3
                GlobalBritero.BC = GlobalBritero.OffenseName(3)
                GlobalBritero.YardageGained = 10 + Int(Rnd(1) * 10)
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Pass thrown to " & GlobalBritero.OffenseName(GlobalBritero.IntendedReceiver) & "..." & vbCrLf & "Oh man!" & vbCrLf & "What a hit by " & GlobalBritero.DefenseName(ProximityFinder(GlobalBritero.OZone(GlobalBritero.IntendedReceiver))) & "!" & vbCrLf & "The ball is snagged out of the air by " & GlobalBritero.OffenseName(GlobalBritero.Carrier) & "! "


            Case 11
                WeirdPlayPBP = "P11"
                GlobalBritero.Carrier = 10
                GlobalBritero.BC = GlobalBritero.OffenseName(10)
                ' Gaining exactly ToGo reaches the line to gain.
                GlobalBritero.YardageGained = GlobalBritero.ToGo
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " drops back..." & vbCrLf & "looks..." & vbCrLf & "throws..." & vbCrLf & "batted into the air by " & GlobalBritero.DefenseName(ProximityFinder(GlobalBritero.OZone(GlobalBritero.Carrier))) & "." & vbCrLf & "It's caught by " & GlobalBritero.OffenseName(GlobalBritero.Carrier) & "!" & vbCrLf & "Look at the big guy go! "


            Case 12
                WeirdPlayPBP = "P12"

' Same redraw rule as case 8. The chosen slot is also saved in DefPlayer as the tackler.
Line9:          P13 = Int(Rnd(1) * 11)
                If GlobalBritero.DZone(P13) > 7 Then GoTo Line9
                GlobalBritero.DefPlayer = P13
                ' A loss of 20 to 29 yards, stored as a negative value and copied as text into the
                ' sack stat.
                GlobalBritero.YardageGained = -(20 + Int(Rnd(1) * 10))

                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " drops back to pass..." & vbCrLf & "big pressure..." & vbCrLf & "he's hit by " & GlobalBritero.DefenseName(1) & "..." & vbCrLf & "bounces off." & vbCrLf & "Now he's backing up..." & vbCrLf & "backing up more..." & vbCrLf & "oh my!" & vbCrLf & "He's brought down for a huge loss by " & GlobalBritero.DefenseName(P13) & "! "
                StatsBritero.Stats.STSackResult = GlobalBritero.YardageGained.ToString

                GlobalBritero.PassYards = 0

        End Select

        ' This relies on STFirstDownTouchDown already holding "TD" from a branch above, because
        ' nothing in this method clears it. Home offense adds the gain to YardLine and the visitor
        ' subtracts it, matching the directions used in the branches.
        If StatsBritero.Stats.STFirstDownTouchDown.Trim = "TD" Then
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained

                Select Case GlobalBritero.Quarter
                    Case 1
                        ' Val reads the label's current number, six is added, and Option Strict
                        ' Off lets the number be assigned back to Text. A Quarter value outside 1
                        ' to 5 leaves every label unchanged.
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
            Else
                ' The visitor drives toward 0, so the gain is subtracted. The score then goes to
                ' the visitor's label for the same quarter.
                GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained

                Select Case GlobalBritero.Quarter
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
            End If
        End If

    End Sub

End Class
