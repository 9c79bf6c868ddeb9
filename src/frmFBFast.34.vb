' Partial code for the main game form. It turns a random two-dice roll into an unusual
' running-play outcome and writes the result into the form's shared play state: yardage, carrier,
' play-by-play text, stat-record fields and the per-quarter score labels. It also fills the
' current quarter's elapsed-time progress bar from the XML game options, and lists injury counts.
' A programmer panel lets Quarter, Down, YardLine and TimeRemaining be overwritten and the
' scoreboard redrawn. Throughout, the home offense moves YardLine up toward 100 and the visitors
' move it down toward 0.
Imports System.Xml

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ' Weird Run Stuff
    ' End

    Public Sub WeirdRun()
        ' Sum of two six-sided dice, 2 to 12, so middle outcomes come up far more often: 7 has a 6
        ' in 36 chance, while 2 and 12 have 1 in 36 each.
        Dim WeirdPlayNumberSetter As Short = Int(Rnd() * 6 + 1) + Int(Rnd() * 6 + 1)
        Select Case WeirdPlayNumberSetter
            Case 2
                WeirdPlayPBP = "R2"
                Carrier = 0
                BC = OffenseName(0)
                ' Int(Rnd()*10) is 0 to 9, so the loss runs from 0 to 9 yards, and no loss at all
                ' is possible.
                YardageGained = CShort(-Int(Rnd() * 10))
                RushYards = YardageGained
                PlayByPlay = PlayByPlay + " " + OffenseName(0) + " misses the handoff!  He's just going to have to eat it."
                ' The direction rule decides which check applies. If the loss would put the ball
                ' at or behind the offense's own goal line (0 for home, 100 for visitors),
                ' WeirdPlayPBP is cleared, though the yardage and text stay set.
                If OffensiveTeam = lblHome.Text.Trim Then
                    If (YardLine + YardageGained) <= 0 Then
                        WeirdPlayPBP = ""
                    End If
                Else
                    If (YardLine - YardageGained) >= 100 Then
                        WeirdPlayPBP = ""
                    End If
                End If

            Case 3 'Bad Snap on Run
                WeirdPlayPBP = "R3"
                YardageGained = 0
                RushYards = 0
                Carrier = 0
                ' Assigns rather than appends, so any play-by-play text built before this call is
                ' discarded.
                PlayByPlay = " Bad snap! "
                UseBeginS = False
                ' Passes the quarterback's FUMBLE value to Fumble. XPath positions are 1-based, so
                ' OffenseNumber(0) is used directly as the PLAYER position.
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(0) & "]/FUMBLE").InnerText.Trim))

            Case 4 'Hurdles over defender
                WeirdPlayPBP = "R4"
                ' The gain is 20 to 29 yards.
                YardageGained = 20 + Int(Rnd() * 10)
                RushYards = YardageGained
                PlayByPlay = PlayByPlay + " " + OffenseName(Carrier) + "...hurdles over a defender! He's got some running room! "

            Case 5 ' Run results in a Fumble recovered by a Receiver
                ' The ball ends up with offensive slot 3, which is also the name used in the text
                ' below.
                Returner = OffenseNumber(3)
                YardageGained = Int(Rnd() * 10)
                RushYards = YardageGained
                ' If the run alone reaches the end zone, only "Touchdown!!!" is added and the
                ' method exits. No fumble stats are set, WeirdPlayPBP keeps its earlier value, and
                ' the scoring block at the bottom is skipped. Example: home at the 95 with a
                ' 7-yard gain gives 102, which scores here.
                If OffensiveTeam = lblHome.Text.Trim Then
                    If (YardLine + YardageGained) >= 100 Then
                        PlayByPlay = PlayByPlay + " Touchdown!!!"
                        Exit Sub
                    End If
                Else
                    If (YardLine - YardageGained) <= 0 Then
                        PlayByPlay = PlayByPlay + " Touchdown!!!"
                        Exit Sub
                    End If
                End If
                WeirdPlayPBP = "R5"
                ' Second 0-to-9 roll for the recovery run, added to the rush yards. Example: home
                ' at the 85, run of 6 to the 91, return of 9 gives 15 total, reaching exactly 100,
                ' so the touchdown note goes into ExtraPlayByPlay.
                ReturnYards = CShort(Int(Rnd() * 10))
                Stats.STReturnResult = ReturnYards
                YardageGained = YardageGained + ReturnYards
                Stats.STTurnoverResult = "f"
                Stats.STReturner = Returner
                If OffensiveTeam = lblHome.Text.Trim Then
                    If (YardLine + YardageGained) >= 100 Then
                        ExtraPlayByPlay = ExtraPlayByPlay + " Touchdown!!!"
                    End If
                Else
                    If (YardLine - YardageGained) <= 0 Then
                        ExtraPlayByPlay = ExtraPlayByPlay + " Touchdown!!!"
                    End If
                End If
                PlayByPlay = PlayByPlay + " Picks up about " + RushYards.ToString + "...fumble! The ball squirts out and is picked up by " + OffenseName(3) + "...he carries it for " + ReturnYards.ToString + " more!"
                ' Both exits from this case bypass the TD scoring block after End Select.
                Exit Sub

            Case 6
                WeirdPlayPBP = "R6"
                YardageGained = 20 + Int(Rnd() * 10)
                RushYards = YardageGained
                PlayByPlay = PlayByPlay + " " + OffenseName(Carrier) + "...is stuffed in the backfield...but they can't bring him down!  He's got some running room! "
            ' Same path as case 3, but with a fixed 2-yard loss recorded as rush yards.
            Case 7 'Bad Snap on Run
                WeirdPlayPBP = "R7"
                YardageGained = -2
                RushYards = YardageGained
                Carrier = 0
                PlayByPlay = " Bad snap! "
                UseBeginS = False
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(0) & "]/FUMBLE").InnerText.Trim))

            Case 8
                WeirdPlayPBP = "R8"
                Carrier = 0
                ' BC is not assigned in this case, so the text uses whatever value BC already
                ' held.
                PlayByPlay = PlayByPlay + " " + BC + " runs into a wall at the line...he's back-tracking now...he's trapped...going down..."
                ' The loss is 10 to 19 yards.
                YardageGained = CShort(-(10 + Int(Rnd() * 10)))
                RushYards = YardageGained
                PlayByPlay = PlayByPlay + " He pitches the ball to " + OffenseName(0) + "!  He's just going to have to eat it.  Terrible play by " + BC + "."
                UseBeginS = False

            Case 9
                WeirdPlayPBP = "R9"
                Carrier = 0
                ' Int(Rnd()*10+1) is 1 to 10, so this always loses at least a yard.
                YardageGained = CShort(-Int(Rnd() * 10 + 1))
                RushYards = YardageGained
                PlayByPlay = PlayByPlay + " " + BC + " slips! " + OffenseName(0) + " tries to get out of trouble, but he's got no chance!  Big loss on the play!"
                UseBeginS = False
            Case 10
                WeirdPlayPBP = "R10"
                YardageGained = 0
                PlayByPlay = PlayByPlay + " No gain on this play." + vbCrLf + "Wait a minute..." + vbCrLf + "there's some extracurricular action going on down there after the play was whistled dead..." + vbCrLf
                ' Ranges 1 to 10, so the player in slot 0 is never picked for ejection.
                Dim Fighter As Short = Int(Rnd() * 10 + 1)
                ' The opposing fighter is the defender index returned by ProximityFinder for the
                ' fighter's OZone value, and the same expression is used again when setting that
                ' defender's status.
                PlayByPlay = PlayByPlay + vbCrLf + "Got that settled, and it looks like there'll be some ejections. " + vbCrLf + OffenseName(Fighter) + " is out and so is " + DefenseName(ProximityFinder(OZone(Fighter))) + "." + vbCrLf + "These two teams don't like each other! "
                ' Status "G" is set for both the offensive fighter's player number and the chosen
                ' defender's player number.
                PlayerStatus(OffenseNumber(Fighter)) = "G" 'They were dumbasses and got ejected
                PlayerStatus(DefenseNumber(ProximityFinder(OZone(Fighter)))) = "G" 'He was a dumbass too
                ' A period is appended only when the text is exactly "HurryUp", so afterwards it
                ' no longer equals that value.
                If lblSpeedSetting.Text = "HurryUp" Then
                    lblSpeedSetting.Text = "HurryUp."
                End If

            Case 11 'AHHHHH PLAY CALLING MESS UP YET AGAIN
                WeirdPlayPBP = "R11"
                ' The run is recast as play type "S" in both the form state and the stat record,
                ' with ResultNumber set to "46".
                PlayType = "S"
                Stats.STPlayType = "S"
                PassYards = 0
                YardageGained = 0
                ResultNumber = "46"
                Carrier = 5
                ' IntendedReceiver stores the player number held in slot 5, not the slot index.
                IntendedReceiver = OffenseNumber(Carrier)
                PlayByPlay = PlayByPlay + " " + OffenseName(0) + " drops back..." + vbCrLf + "what is going on?  No one else is going out on a pass route!  " + vbCrLf + OffenseName(0) + " throws to " + OffenseName(5) + ", but he wasn't even looking." + vbCrLf + "Mix-up somewhere on that play call. "
            Case 12 ' Run called but qb throws to rb, oops, he catches it as if that was the intent
                WeirdPlayPBP = "R12"
                PlayType = "S"
                Stats.STPlayType = "S"
                ' The catch gains 0 to 9 yards, counted as pass yards with ResultNumber "90".
                YardageGained = CShort(Int(Rnd() * 10))
                PassYards = YardageGained
                ResultNumber = "90"
                Carrier = 3
                IntendedReceiver = OffenseNumber(Carrier)
                PlayByPlay = PlayByPlay + " " + OffenseName(0) + " drops back..." + vbCrLf + "what is going on here?  No one is going out on a pass route!  " + vbCrLf + OffenseName(0) + " throws to " + OffenseName(3) + vbCrLf + "...he snags it..." + vbCrLf + "looked like no one was on the same page that time with " + OffenseName(0) + ". "

        End Select
        ' Scoring only happens when the stat record's first-down/touchdown field trims to "TD".
        ' YardLine is moved here and only in that case, with six points added to the offense's
        ' label for the current quarter.
        If Stats.STFirstDownTouchDown.Trim = "TD" Then
            If OffensiveTeam = lblHome.Text.Trim Then
                YardLine = YardLine + YardageGained
                Select Case Quarter
                    Case 1
                        ' Val of the label plus 6 is written back to Text. A Quarter outside 1 to
                        ' 5 adds no points.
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
                YardLine = YardLine - YardageGained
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
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The handler only sets CancelFlag; it does nothing else.
        CancelFlag = True
    End Sub

    Private Sub PBKeeper()
        ' Elapsed time is the quarter length minus TimeRemaining. Example: 900 minus 300 gives
        ' 600.
        Dim TimeFix As Short = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim) - TimeRemaining
        ' Clamps elapsed time to 0 through the quarter length. A TimeRemaining of -50 gives 950,
        ' which is cut to 900; a TimeRemaining of 1000 gives -100, which becomes 0.
        If TimeFix > Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim) Then
            TimeFix = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
        End If
        If TimeFix <= 0 Then
            TimeFix = 0
        End If
        Select Case Quarter
            Case 1
                ' Maximum is set before Value so the new value falls inside the bar's range;
                ' ProgressBar throws ArgumentOutOfRangeException for a Value outside Minimum to
                ' Maximum.
                pb1.Maximum = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
                pb1.Value = TimeFix
            Case 2
                pb2.Maximum = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
                pb2.Value = TimeFix
            Case 3
                pb3.Maximum = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
                pb3.Value = TimeFix
            Case 4
                pb4.Maximum = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
                pb4.Value = TimeFix
            ' Any quarter other than 1 to 4 falls through to pb5.
            Case Else
                pb5.Maximum = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
                pb5.Value = TimeFix
        End Select
    End Sub

    Private Sub mnuViewInjuries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewInjuries.Click
        ' Builds a report of injury calls, injuries and InjuryTypes slots 0 to 10, ordered by
        ' length of absence, and shows it in lblResult.
        Dim Temper As String = "Number of Injury Calls " + InjuryTries.ToString + vbCrLf
        Temper = Temper + "Number of Injuries " + InjuryCount.ToString + vbCrLf
        Temper = Temper + "Dings" + vbTab + vbTab + InjuryTypes(0).ToString + vbCrLf
        Temper = Temper + "1 Play" + vbTab + vbTab + InjuryTypes(1).ToString + vbCrLf
        Temper = Temper + "Series" + vbTab + vbTab + InjuryTypes(2).ToString + vbCrLf
        Temper = Temper + "Quarter" + vbTab + vbTab + InjuryTypes(3).ToString + vbCrLf
        Temper = Temper + "Half" + vbTab + vbTab + InjuryTypes(4).ToString + vbCrLf
        Temper = Temper + "Game" + vbTab + vbTab + InjuryTypes(5).ToString + vbCrLf
        Temper = Temper + "1 Game" + vbTab + vbTab + InjuryTypes(6).ToString + vbCrLf
        Temper = Temper + "2 Games" + vbTab + vbTab + InjuryTypes(7).ToString + vbCrLf
        Temper = Temper + "3 Games" + vbTab + vbTab + InjuryTypes(8).ToString + vbCrLf
        Temper = Temper + "4 Games" + vbTab + vbTab + InjuryTypes(9).ToString + vbCrLf
        ' One tab here instead of two, because this label is longer than the others.
        Temper = Temper + "5 Games+" + vbTab + InjuryTypes(10).ToString + vbCrLf
        lblResult.Text = Temper
    End Sub

    ''' <summary>
    ''' Returns x1, the trimmed s, x2 and a line break. Example: ("  Smith ", "Name: ", "") gives
    ''' "Name: Smith" followed by a line break.
    ''' </summary>
    Private Function Trimmer(ByVal s As String, ByVal x1 As String, ByVal x2 As String) As String
        ' An empty or Nothing s (Len gives 0) or a leading Chr(0) drops s and returns only x1, x2
        ' and the line break.
        If Len(s) >= 1 Then
            If Asc(Mid(s, 1, 1)) <> 0 Then
                Trimmer = x1 + s.Trim + x2 + vbCrLf
            Else
                Trimmer = x1 + x2 + vbCrLf
            End If
        Else
            Trimmer = x1 + x2 + vbCrLf
        End If
    End Function

    Private Sub mnuDisplayProgrammerPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayProgrammerPanel.Click
        pnlProgrammer.Visible = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Val gives 0 for blank or non-numeric text, so 0 means no change, and a quarter of 0
        ' cannot be entered here.
        If Val(txtChangeQuarter.Text) <> 0 Then
            Quarter = Val(txtChangeQuarter.Text)
        End If

        ' Redraws the scoreboard after the manual edit.
        ScoreBoard()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same rule for Down: blank, non-numeric or 0 leaves it unchanged.
        If Val(txtChangeDown.Text) <> 0 Then
            Down = Val(txtChangeDown.Text)
        End If
        ScoreBoard()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Same rule for YardLine: 0 cannot be set from this box.
        If Val(txtChangeYL.Text) <> 0 Then
            YardLine = Val(txtChangeYL.Text)
        End If
        ScoreBoard()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same rule for TimeRemaining: 0 cannot be set from this box.
        If Val(txtChangeTime.Text) <> 0 Then
            TimeRemaining = Val(txtChangeTime.Text)
        End If
        ScoreBoard()
    End Sub

    Private Sub tbBtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBtnExit.Click
        ' The toolbar button runs the menu item's Click handler through PerformClick, so both use
        ' the same exit code.
        mnuExit.PerformClick()
    End Sub

End Class
