' Sets up and runs kickoffs for the game form, and clears per-play state between plays. SelectKO
' picks the kickoff play record (301, 302 or 303) from the ONSIDEKICK coach setting, the score
' margin, quarter, clock and timeouts, then sets the package and formation codes and the spot of
' the kick. Kickoff then rolls dice, moves the offense and resolves the outcome before updating
' stats, play-by-play, the scoreboard and saved settings. KickReceive sets OffensiveTeam from the
' command-button code before the first kick, and Reset zeroes play fields and reinitializes both
' sides. All of these share state through GlobalBritero, PlayBritero, the form's labels and its
' XML documents.
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    Public Sub SelectKO()
        Dim HairyKO As Boolean
        Dim IsTheScore As Short
        Dim CoachKO As Short
        Dim TimeOuts As Short
        ' When the home team is OffensiveTeam, the margin, coach setting and timeouts all come
        ' from the visitor side. For example, visitor 10 and home 17 give IsTheScore = -7, so a
        ' negative value means the measured side trails.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            IsTheScore = Val(lblVTotalScore.Text) - Val(lblHTotalScore.Text)
            CoachKO = Val(xmlVCoach.SelectSingleNode("/COACHDATA/ONSIDEKICK").InnerText.Trim)
            TimeOuts = GlobalBritero.VTimeouts
        Else
            IsTheScore = Val(lblHTotalScore.Text) - Val(lblVTotalScore.Text)
            CoachKO = Val(xmlHCoach.SelectSingleNode("/COACHDATA/ONSIDEKICK").InnerText.Trim)
            TimeOuts = GlobalBritero.HTimeouts
        End If
        ' Record 301 is the default. Each Case may switch it to 302, and the later checks in that
        ' Case can switch it back. A CoachKO outside 0 to 3 leaves 301 here.
        PlayBritero.PlayCurrentRecord = 301
        Select Case CoachKO
            Case Is = 0
                ' Example: quarter 4, IsTheScore = -3, TimeRemaining 100 and 2 timeouts meet the
                ' first test, so the record becomes 302.
                If GlobalBritero.Quarter >= 4 And IsTheScore < 0 And GlobalBritero.TimeRemaining <= 120 And TimeOuts < 3 Then PlayBritero.PlayCurrentRecord = 302
                If GlobalBritero.Quarter >= 4 And IsTheScore < -7 And GlobalBritero.TimeRemaining <= 180 And TimeOuts < 3 Then PlayBritero.PlayCurrentRecord = 302
                If Int(Rnd() * 100 + 1) = 1 Then PlayBritero.PlayCurrentRecord = 302
                ' These two checks undo any 302 when the measured side leads by more than 3 from
                ' quarter 4 on, or by more than 14 at any time.
                If PlayBritero.PlayCurrentRecord = 302 And GlobalBritero.Quarter >= 4 And IsTheScore > 3 Then PlayBritero.PlayCurrentRecord = 301
                If PlayBritero.PlayCurrentRecord = 302 And IsTheScore > 14 Then PlayBritero.PlayCurrentRecord = 301
            Case Is = 1
                ' Setting 1 has no random roll and no undo checks, and requires TimeOuts other
                ' than 3.
                If GlobalBritero.Quarter >= 4 And IsTheScore < -7 And GlobalBritero.TimeRemaining <= 120 And TimeOuts <> 3 Then PlayBritero.PlayCurrentRecord = 302
                If GlobalBritero.Quarter >= 4 And IsTheScore < 0 And GlobalBritero.TimeRemaining <= 60 And TimeOuts <> 3 Then PlayBritero.PlayCurrentRecord = 302
            Case Is = 2
                If GlobalBritero.Quarter >= 4 And IsTheScore < 0 And GlobalBritero.TimeRemaining <= 180 Then PlayBritero.PlayCurrentRecord = 302
                If GlobalBritero.Quarter >= 4 And IsTheScore < -7 And GlobalBritero.TimeRemaining <= 240 Then PlayBritero.PlayCurrentRecord = 302
                If Int(Rnd() * 100 + 1) <= 3 Then PlayBritero.PlayCurrentRecord = 302
                If PlayBritero.PlayCurrentRecord = 302 And GlobalBritero.Quarter >= 4 And IsTheScore > 3 Then PlayBritero.PlayCurrentRecord = 301
                If PlayBritero.PlayCurrentRecord = 302 And IsTheScore > 14 Then PlayBritero.PlayCurrentRecord = 301
            Case Is = 3
                If GlobalBritero.Quarter >= 4 And IsTheScore < 0 And GlobalBritero.TimeRemaining <= 180 Then PlayBritero.PlayCurrentRecord = 302
                If GlobalBritero.Quarter >= 4 And IsTheScore < -7 And GlobalBritero.TimeRemaining <= 240 Then PlayBritero.PlayCurrentRecord = 302
                ' Only setting 3 also reacts from the third quarter on: when trailing by more than
                ' 10, a 10 in 100 roll gives 302.
                If GlobalBritero.Quarter >= 3 And IsTheScore < -10 And Int(Rnd() * 100 + 1) <= 10 Then PlayBritero.PlayCurrentRecord = 302
                If Int(Rnd() * 100 + 1) <= 5 Then PlayBritero.PlayCurrentRecord = 302
                If PlayBritero.PlayCurrentRecord = 302 And GlobalBritero.Quarter >= 4 And IsTheScore > 3 Then PlayBritero.PlayCurrentRecord = 301
                If PlayBritero.PlayCurrentRecord = 302 And IsTheScore > 14 Then PlayBritero.PlayCurrentRecord = 301
        End Select
        'If KR's long return is 51 or over start a "return home" moment!
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ' The inner lookup reads a player index from PLATOON[10] of PLATOONS[11] for the team
            ' data of the side not on offense. The outer lookup then reads that player's KRLONG.
            If Val(xmlStats.SelectSingleNode(("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PLATOONS[11]/PLATOON[10]").InnerText.Trim) & "]/KRLONG")).InnerText.Trim) >= 51 Then HairyKO = True
        Else
            If Val(xmlStats.SelectSingleNode(("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLATOONS[11]/PLATOON[10]").InnerText.Trim) & "]/KRLONG")).InnerText.Trim) >= 51 Then HairyKO = True
        End If
        ' Record 303 overrides any earlier choice, but only in quarter 2 or from quarter 4 on,
        ' with TimeRemaining at most 120, the measured side ahead, and a KRLONG of 51 or more.
        If (GlobalBritero.Quarter = 2 Or GlobalBritero.Quarter >= 4) And GlobalBritero.TimeRemaining <= 120 And IsTheScore > 0 And HairyKO = True Then PlayBritero.PlayCurrentRecord = 303
        rdoYes.Checked = False
        rdoNo.Checked = False
        rdoYesNo3.Checked = False
        GlobalBritero.DownInfluence = 1
        If PlayBritero.PlayCurrentRecord = 301 Or PlayBritero.PlayCurrentRecord = 302 Or PlayBritero.PlayCurrentRecord = 303 Then
            GlobalBritero.PlayType = "K"
            GlobalBritero.CommandButtonSituation = 105
            GlobalBritero.OPackage = 11
            GlobalBritero.OFormation = 14
            GlobalBritero.DPackage = 13
            GlobalBritero.DFormation = 12
            ' The KICKOFFYL option of 30, 35 or 40 puts the visitor's kick at that value and the
            ' home kick at 100 minus it, each shifted by PenaltyEnforcedKO. Example: option 35
            ' with a penalty of 5 gives a home spot of 60 and a visitor spot of 40. Any other
            ' option value leaves YardLine as it was.
            Select Case Val(xmlStats.SelectSingleNode(("/STATSDATA/GAMEOPTIONS/KICKOFFYL")).InnerText.Trim)
                Case Is = 30
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then GlobalBritero.YardLine = 70 - PenaltyEnforcedKO
                    If GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Then GlobalBritero.YardLine = 30 + PenaltyEnforcedKO
                Case Is = 35
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then GlobalBritero.YardLine = 65 - PenaltyEnforcedKO
                    If GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Then GlobalBritero.YardLine = 35 + PenaltyEnforcedKO
                Case Is = 40
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then GlobalBritero.YardLine = 60 - PenaltyEnforcedKO
                    If GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Then GlobalBritero.YardLine = 40 + PenaltyEnforcedKO
            End Select
            If GlobalBritero.SafetyKO = "True" Then
                '####Add Penalty Affect to a safety KO
                If -PenaltyEnforcedKO > 10 Then PenaltyEnforcedKO = -10
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then GlobalBritero.YardLine = 80 - PenaltyEnforcedKO
                '####Add Penalty Affect to a safety KO
                If GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Then GlobalBritero.YardLine = 20 + PenaltyEnforcedKO
                GlobalBritero.SafetyKO = "False"
            End If
            ' The penalty is zeroed once applied so it cannot shift a later kickoff.
            PenaltyEnforcedKO = 0
            ' Failures in either initializer only show a message box, and the kickoff setup
            ' carries on.
            Try
                InitialzOffense()
            Catch
                MsgBox("In SelectKO...InitialzOffense")
            End Try
            Try
                InitialzDefense()
            Catch
                MsgBox("In SelectKO...InitialzDefense")
            End Try
        End If
        ScoreBoard()
        GlobalBritero.ExtraPlayByPlay = ""
    End Sub
    Public Sub KickReceive()
        'The Kicking team is on offense(2nd button) or defense(1st button)
        If GlobalBritero.CommandButtonSituation = 102 Then
            ' Code 102 gives the visitor the offense and code 103 gives it to the home team. Both
            ' then return the situation to 100, while any other code leaves OffensiveTeam
            ' unchanged but still records it as ReceivedFirstKO.
            GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
            HomeTeamWind = "WITH"
            GlobalBritero.CommandButtonSituation = 100
        ElseIf GlobalBritero.CommandButtonSituation = 103 Then
            GlobalBritero.OffensiveTeam = lblHome.Text.Trim
            HomeTeamWind = "AGAINST"
            GlobalBritero.CommandButtonSituation = 100
        End If
        GlobalBritero.ReceivedFirstKO = GlobalBritero.OffensiveTeam
    End Sub
    Public Sub Kickoff()
        ' Reseeds Rnd before the dice are thrown. ThrowDice, MoveOffense and OutcomeK must run in
        ' this order for the outcome to use this play's roll.
        Randomize()
        GlobalBritero.Touchdown = 0
        RunbackPenalty = False
        GlobalBritero.PlayByPlay = ""
        lblSpeedSetting.Text = "Normal"
        ThrowDice()
        MoveOffense()
        OutcomeK()
        ' Stats are kept here only for record 302 when KOReturnResult is 0 or 999.
        If PlayBritero.PlayCurrentRecord = 302 And (GlobalBritero.KOReturnResult = 0 Or GlobalBritero.KOReturnResult = 999) Then
            StatsKeeper2()
        End If
        If GlobalBritero.Touchdown = 1 Then
            StatsKeeper2()
            ' After a return touchdown the ball is spotted 2 yards from the goal line with ToGo 2
            ' and situation 400.
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then GlobalBritero.YardLine = 98
            If GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Then GlobalBritero.YardLine = 2
            GlobalBritero.ToGo = 2
            GlobalBritero.CommandButtonSituation = 400
        End If
        GlobalBritero.YardageGainedWithoutPenalty = GlobalBritero.YardageGained
        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.ExtraPlayByPlay & GlobalBritero.InjuryDescription
        ' Situation 1 is set only when there are no penalty yards, no touchdown, and the situation
        ' is not 100, 101 or 999.
        If GlobalBritero.PenaltyYards = 0 And GlobalBritero.Touchdown <> 1 And GlobalBritero.CommandButtonSituation <> 100 And GlobalBritero.CommandButtonSituation <> 101 And GlobalBritero.CommandButtonSituation <> 999 Then GlobalBritero.CommandButtonSituation = 1
        StartingPlatoons()
        lblResult.Text = GlobalBritero.PlayByPlay
        GlobalBritero.OldPlayByPlay = GlobalBritero.PlayByPlay
        ScoreBoard()
        SaveGameSettings()
    End Sub
    Public Sub Reset()
        Dim Sp As Integer
        Dim OldTime As Short
        For Sp = 0 To 10
            ' Only DSpecial values from 30 to 34 survive a reset; every other entry from 0 to 10
            ' becomes 0.
            If GlobalBritero.DSpecial(Sp) > 34 Or GlobalBritero.DSpecial(Sp) < 30 Then
                GlobalBritero.DSpecial(Sp) = 0
            End If
        Next Sp
        TheStuff.CheckStatus()
        ' The last gain is copied before it is cleared so the previous play can still be read.
        GlobalBritero.OldYardageGained = GlobalBritero.YardageGained
        GlobalBritero.YardageGained = 0
        GlobalBritero.ReturnYards = 0
        GlobalBritero.KOReturnResult = 0
        GlobalBritero.PTReturnResult = ""
        GlobalBritero.Turnover = 0
        InitialzOffense()
        InitialzDefense()
        GlobalBritero.CommandButtonSituation = 2
        ' Record 319 selects situation 4 instead of 2.
        If PlayBritero.PlayCurrentRecord = 319 Then GlobalBritero.CommandButtonSituation = 4
        GlobalBritero.PenaltyYards = 0
        GlobalBritero.DefenseReady = 0
        rdoYes.Checked = False
        rdoNo.Checked = False
        rdoYesNo3.Checked = False
        ' Int floors 5 * Rnd() - 2, giving -2 to 2. With TimeUsedHuddle 3, OldTime falls between
        ' 28 and 32.
        OldTime = (GlobalBritero.TimeUsedHuddle * 10) + Int((5 * Rnd()) - 2)
        GlobalBritero.OldTimeUsed = OldTime
        GlobalBritero.TimeUsed = 0
        GlobalBritero.TimeUsedTotal = 0
        ' The finished play's text is kept in OldPlayByPlay before PlayByPlay is emptied.
        GlobalBritero.OldPlayByPlay = GlobalBritero.PlayByPlay
        GlobalBritero.PlayByPlay = ""
        GlobalBritero.BeginString = ""
        GlobalBritero.InjuryDescription = ""
        GlobalBritero.PenltyS = ""
        GlobalBritero.PenaltyYards = 0
        GlobalBritero.ExtraPlayByPlay = ""
        WeirdPlayPBP = ""
        GlobalBritero.OffensePoints = 0
        GlobalBritero.DefensePoints = 0
        lblResult.Text = GlobalBritero.PlayByPlay
        OutOfBounds = False
        lblDefAction.Text = ""
    End Sub
End Class
