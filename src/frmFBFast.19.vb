' Resolves a punt play. It resets the punt and return state, picks the punter, and chooses a
' result column from field position and from how many defenders sit in low zones. For a non-punter
' it may replace the result, and it then applies the result code held in
' GlobalBritero.ResultNumber. Yard lines run from 0 to 100, with home punts adding distance and
' visitor punts subtracting it, and touchbacks spot the ball from GameOption.TouchbackPunt.
' Results that finish on their own set PT and jump to label 45. Other results flip possession,
' roll for a fair catch, match the returner's PRRATING against a coverage player's PCRATING, and
' then either let the ball roll or call Runback. Label 45 resets the speed setting, calls
' StartingPlatoons and stores the return result and returner; the bad-snap, rolled-ball, touchback
' and return-touchdown paths leave with Exit Sub before it.
Option Strict Off
Option Explicit On
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form
#Region "Outcome of Play U"
	
	''' <summary>
	''' Returns nothing; its results exist only in GlobalBritero, Stats and the form's labels.
	''' Randomize reseeds Rnd from the timer on each call.
	''' </summary>
	Public Sub OutcomeU()
        Randomize()
        ' PT set to 1 means the result is final and control jumps to label 45, skipping the
        ' possession flip, fair catch and return code; PR set to 1 marks a fair catch, so the
        ' return matchup is skipped.
        Dim PT As Integer = 0
        Dim PR As Integer
        PR = 0
        GlobalBritero.ReturnYards = 0
        ' OldYardLine keeps the line of scrimmage; the blocked-punt touchdown uses it to size
        ' YardageGained.
        GlobalBritero.OldYardLine = GlobalBritero.YardLine
        GlobalBritero.DefCover = 0
        ' Punting stat fields are cleared so text from an earlier play is not recorded against
        ' this one.
        Stats.STPunter = ""
        Stats.STPTReturnResult = ""
        Stats.STPTReturner = ""
        ' PTReturnResult holds either a short code (nr, tb, ob, blk, fc) or a return yardage; the
        ' ending at label 45 keeps the codes and replaces anything else.
        GlobalBritero.PTReturnResult = 0
        GlobalBritero.Carrier = 0
        ' Set only by high punts that land short of the last five yards before the goal; a value
        ' of 1 enables the fair-catch roll after possession changes.
        Dim doFairCatch As Integer
        doFairCatch = 0
        Dim Doice As Integer
        ' Doice is 1 to 20; compared with YZZ it picks the result column and, later, play record
        ' 310 or 311.
        Doice = Int(Rnd(1) * 20 + 1)
        Dim Variance As Integer
        ' Variance is 0 to 9 and is added to each base punt distance, e.g. a 40-yard result with
        ' Variance 6 gives 46 before wind.
        Variance = Int(Rnd(1) * 10)
        Dim RunbackResult As Integer
        ' PTZ starts from WindFactor; xPTZ stays 0 unless the weather option is on and Weather(3)
        ' is 1, when it becomes plus or minus PTZ.
        Dim PTZ As Short = WindFactor
        Dim xPTZ As Short
        '---> Check to see if $ can give roll back to someone on return team
        GlobalBritero.PTReturner = GlobalBritero.DefenseNumber(9)
        Dim YSN As Integer
        Dim YZZ As Integer
        ' YZZ counts entries 0 to 10 of DZone below 15, so it runs 0 to 11; a higher count makes
        ' Doice <= YZZ more likely.
        For YZN As Integer = 0 To 10 'check DZone to see if any defensive players 
            If GlobalBritero.DZone(YZN) < 15 Then YZZ = YZZ + 1
        Next
        '-----------------------------------------------------------------------------
        Call ThrowDice()
        ' The punter comes from OffenseNumber(10), and that number is also used as the 1-based
        ' PLAYER position in the XPath queries.
        GlobalBritero.WinningPlayer = GlobalBritero.OffenseNumber(10) 'is the punter
        GlobalBritero.Punter = GlobalBritero.WinningPlayer
        Dim PuntingPlayer As String
        Try
            ' SelectSingleNode returns Nothing when no PLAYER sits at that position, so .InnerText
            ' throws and the Catch retries with OffenseNumber(9).
            PuntingPlayer = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/LAST_NAME").InnerText.Trim

        Catch
            MsgBox("In OutcomeU...PuntingPlayer caused error...PuntingPlayer= " & PuntingPlayer & " OffenseNumber(10)= " & GlobalBritero.OffenseNumber(10).ToString)
            GlobalBritero.WinningPlayer = GlobalBritero.OffenseNumber(9) 'is the punter
            GlobalBritero.Punter = GlobalBritero.WinningPlayer
            ' The retry is outside any Try, so a missing node for OffenseNumber(9) as well
            ' propagates out of OutcomeU.
            PuntingPlayer = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/LAST_NAME").InnerText.Trim

        End Try

        '---> Determine Column First
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ' Column C or D is used when the punting side is at or beyond midfield in its
            ' direction, otherwise A or B; the first letter of each pair is taken when Doice <=
            ' YZZ. Example: home at 62, YZZ 7, Doice 4 gives C.
            Select Case GlobalBritero.YardLine
                Case Is >= 50
                    If Doice <= YZZ Then GlobalBritero.WinningColumn = "C" Else GlobalBritero.WinningColumn = "D"
                Case Else
                    If Doice <= YZZ Then GlobalBritero.WinningColumn = "A" Else GlobalBritero.WinningColumn = "B"
            End Select
        Else 'if visitor
            ' Mirror of the home test because the visitor moves toward 0: at the 40 the visitor is
            ' past midfield and gets C or D.
            Select Case GlobalBritero.YardLine
                Case Is <= 50
                    If Doice <= YZZ Then GlobalBritero.WinningColumn = "C" Else GlobalBritero.WinningColumn = "D"
                Case Else
                    If Doice <= YZZ Then GlobalBritero.WinningColumn = "A" Else GlobalBritero.WinningColumn = "B"
            End Select
        End If
        '--<
        Try : Call Columchk()
        Catch : MsgBox("In OutcomeU...ColumnChk caused error")
        End Try
        ' This is an assignment, not an append, so the play-by-play starts over here; later
        ' results append to it except the false start and Delay of Game, which replace it.
        GlobalBritero.PlayByPlay = PuntingPlayer & " awaits the snap..."
        'Check Weather to see if punter should be more error prone
        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
            ' With weather on and Weather(3) set, HomeTeamWind WITH lengthens a home punt by PTZ
            ' and shortens a visitor punt by the same amount; AGAINST does the reverse. Example:
            ' PTZ 5, AGAINST, home punting gives xPTZ -5.
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then '->offense is home team
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then xPTZ = PTZ
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then xPTZ = -PTZ
            Else '->visitor is offense
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then xPTZ = PTZ
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then xPTZ = -PTZ
            End If
        End If  '<
        '--->Determine Play Result
        Try
            ' Applies only when neither POS1 nor SECONDARYPOSITION is P. VB And evaluates both
            ' lookups, so a missing node in either lands in the Catch and ResultNumber keeps its
            ' earlier value.
            If xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.Punter & "]/POS1").InnerText.Trim <> "P" _
            And xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.Punter & "]/SECONDARYPOSITION").InnerText.Trim <> "P" Then
                ' Two dice give 2 to 12: 7 or less gives 31, 8 or 9 gives 21, 10 gives the 11
                ' shank, 11 gives the 44 block, and 12 gives a block in columns A or C but 41
                ' otherwise. Example: 4 + 5 = 9 gives 21.
                Select Case Int(Rnd(1) * 6 + 1) + Int(Rnd(1) * 6 + 1) 'determine if this would be poor pass 
                    Case Is <= 7 : GlobalBritero.ResultNumber = "31"
                    Case 8, 9 : GlobalBritero.ResultNumber = "21"
                    Case 10 : GlobalBritero.ResultNumber = "11"
                    Case 11 : GlobalBritero.ResultNumber = "44"
                    Case 12
                        If GlobalBritero.WinningColumn = "A" Or GlobalBritero.WinningColumn = "C" Then
                            GlobalBritero.ResultNumber = "44"
                        Else : GlobalBritero.ResultNumber = "41"
                        End If
                End Select
            End If '<------------- Result
        Catch ex As Exception
            MsgBox("In OutcomeU...non-punter")
        End Try

        '<-------------------------------------------RESULTS----------------------------------------
        '
        '------------------------------------------------------------------------------------------
        'Test For Short Arm (Fumbled Snapped Ball)
        Dim FL As Integer
        ' Each branch sets YardageGained and PlayByPlay and most move the ball and possession; a
        ' code not listed here changes nothing and, with PT still 0, continues to the return code.
        Select Case GlobalBritero.ResultNumber
            Case "11", "13" 'short arm, off foot
                GlobalBritero.Turnover = 1
                If GlobalBritero.ResultNumber = "11" Then 'shank'
                    ' The quoted yardage is 10 + Variance without xPTZ, while the ball moves 10 +
                    ' Variance + xPTZ.
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Shank!  " & PuntingPlayer & " nearly missed it.  It's downed after a roll of " & Str(10 + Variance) & " yards.  "
                Else
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " It's off the side of " & PuntingPlayer & "'s foot!  The ball flies out of bounds after traveling only " & Str(10 + Variance) & " yards!  "
                End If
                GlobalBritero.YardageGained = 10 + Variance + xPTZ
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    ' Home punts add the distance toward 100 and visitor punts subtract it toward
                    ' 0; no goal-line test is made for this result.
                    GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained
                    GlobalBritero.OffensiveTeam = lblVisitor.Text
                Else
                    GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained
                    GlobalBritero.OffensiveTeam = lblHome.Text
                End If
                GlobalBritero.PTReturnResult = "nr"
                PT = 1
            Case "15" 'false start
                ' False start: PlayByPlay is replaced, the ball stays put and possession is kept,
                ' since PT jumps past the possession flip.
                GlobalBritero.PlayByPlay = "Movement on the line.  The play is blown dead. "
                GlobalBritero.YardageGained = 0
                GlobalBritero.PenaltyOnPlay = "Yes"
                PT = 1
            Case "18" 'Delay Of Game
                GlobalBritero.YardageGained = 0
                ' HurryUp turns Delay of Game into a 15 false start with TimeUsedHuddle 1; because
                ' ResultNumber is then no longer 18, the block after the Select runs too and sets
                ' TimeUsedHuddle again.
                Select Case lblSpeedSetting.Text
                    Case "HurryUp", "HurryUp."
                        GlobalBritero.PlayByPlay = "Movement on the line.  The play is blown dead. "
                        GlobalBritero.ResultNumber = "15"
                        GlobalBritero.TimeUsedHuddle = 1
                    Case Else
                        GlobalBritero.PlayByPlay = " The clock is running down on them.  There go the flags.  Delay of game.  "
                        ' PlayClock / 10 sets the huddle time, e.g. a play clock of 40 gives 4;
                        ' ResultNumber stays 18, so the block after the Select does not overwrite
                        ' it.
                        GlobalBritero.TimeUsedHuddle = PlayClock / 10
                End Select
                GlobalBritero.PenaltyOnPlay = "Yes"
                PT = 1

            ' Select Case takes the first matching Case, so ResultNumber 21, including the
            ' non-punter roll of 8 or 9, is handled here rather than in the 21 to 91 list below.
            Case "21", "23" 'fb woke of foot
                GlobalBritero.Turnover = 1
                If GlobalBritero.ResultNumber = "21" Then '->poor punt
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Ugly looking punt by " & PuntingPlayer & ".  Punt of " & Str(20 + Variance) & " yards.  "
                Else
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Off the side of his foot.  A punt of " & Str(20 + Variance) & ".  "
                End If
                GlobalBritero.YardageGained = 20 + Variance + xPTZ
                GlobalBritero.PTReturnResult = "nr"
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
                    ' The touchback test uses 20 + Variance without wind, while the move uses
                    ' YardageGained with wind. Example: home at 75 with Variance 7 reaches 102, so
                    ' the visitor takes over at 100 - TouchbackPunt.
                    If GlobalBritero.YardLine + 20 + Variance >= 100 Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.PTReturnResult = "tb"
                        GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                    Else
                        GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained
                    End If
                Else
                    GlobalBritero.OffensiveTeam = lblHome.Text.Trim
                    ' Mirror for a visitor punt: from the 25 with Variance 5 the test reaches 0,
                    ' which counts as a touchback and spots the ball at TouchbackPunt.
                    If GlobalBritero.YardLine - (20 + Variance) <= 0 Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.PTReturnResult = "tb"
                        GlobalBritero.YardLine = GameOption.TouchbackPunt
                    Else
                        GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained
                    End If
                End If
                PT = 1
            Case "32", "42", "52" 'high punt'
                If GlobalBritero.ResultNumber = "32" Then 'punt of 30 yards plus variance
                    GlobalBritero.YardageGained = 30 + Variance + xPTZ
                End If
                If GlobalBritero.ResultNumber = "42" Then 'punt of 40 yards plus variance
                    GlobalBritero.YardageGained = 40 + Variance + xPTZ
                End If
                If GlobalBritero.ResultNumber = "52" Then 'punt of 50 yards plus variance
                    GlobalBritero.YardageGained = 50 + Variance + xPTZ
                End If
                ' A punt that would reach the goal line is cut so it stops YSN (1 to 10) yards
                ' short. Example: home at 70 with 45 yards would reach 115; YSN 4 cuts the gain to
                ' 26 and the ball lands at 96.
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained >= 100 Then
                        YSN = Int(Rnd(1) * 10 + 1)
                        GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine - YSN
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained <= 0 Then
                        YSN = Int(Rnd(1) * 10 + 1)
                        GlobalBritero.YardageGained = GlobalBritero.YardLine - YSN
                    End If
                End If
                ' Non-touchback high punts do not flip possession here; PT stays 0, so the flip,
                ' fair catch and return happen after the Select.
                GlobalBritero.Turnover = 1
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " High punt by " & PuntingPlayer & ". "
                If GlobalBritero.OffensiveTeam = lblHome.Text Then '->home is punting
                    ' A landing at 95 or more (visitor: 5 or less) gets no fair-catch roll, and
                    ' anything shorter sets doFairCatch; a touchback sets YardageGained to the
                    ' full distance to the goal and finishes with PT.
                    Select Case GlobalBritero.YardLine + GlobalBritero.YardageGained
                        Case Is >= 100
                            GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                            GlobalBritero.PTReturnResult = "tb"
                            GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine
                            GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                            PT = 1
                        Case Is >= 95
                            GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained
                        Case Else
                            GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained
                            doFairCatch = 1
                    End Select
                Else
                    Select Case GlobalBritero.YardLine - GlobalBritero.YardageGained
                        Case Is <= 0
                            GlobalBritero.OffensiveTeam = lblHome.Text.Trim
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                            GlobalBritero.PTReturnResult = "tb"
                            GlobalBritero.YardageGained = GlobalBritero.YardLine
                            GlobalBritero.YardLine = GameOption.TouchbackPunt
                            PT = 1
                        Case Is <= 5
                            GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained
                        Case Else
                            GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained
                            doFairCatch = 1
                    End Select
                End If
            Case "33", "43", "53" 'punt into bounds 
                ' Out-of-bounds punts always finish in this branch, because PT is set at its end
                ' whether or not it was a touchback.
                GlobalBritero.Turnover = 1
                If GlobalBritero.ResultNumber = "33" Then 'punt of 30 yards plus variance
                    GlobalBritero.YardageGained = 30 + Variance + xPTZ
                End If
                If GlobalBritero.ResultNumber = "43" Then 'punt of 40 yards plus variance
                    GlobalBritero.YardageGained = 40 + Variance + xPTZ
                End If
                If GlobalBritero.ResultNumber = "53" Then 'punt of 50 yards plus variance
                    GlobalBritero.YardageGained = 50 + Variance + xPTZ
                End If
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    ' YSN here is 0 to 9, so the cut can leave the ball exactly on the goal line,
                    ' which the next test treats as a touchback. Example: home at 60 with 45 yards
                    ' and YSN 0 gives 40 and a spot of 100.
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained >= 100 Then
                        YSN = Int(Rnd(1) * 10)
                        GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine - YSN
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained <= 0 Then
                        YSN = Int(Rnd(1) * 10)
                        GlobalBritero.YardageGained = GlobalBritero.YardLine - YSN
                    End If
                End If
                ' The yardage in the text is taken after the cut but before a touchback resets
                ' YardageGained.
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The punt flies out of bounds after traveling " & GlobalBritero.YardageGained.ToString & " yards.  "
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then '->home is punting
                    GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained >= 100 Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.PTReturnResult = "tb"
                        GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine
                        GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                        PT = 1
                    Else
                        GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained
                        ' The ob code survives label 45 instead of being replaced by ReturnYards.
                        GlobalBritero.PTReturnResult = "ob"
                    End If
                Else '->Visitor is Punting
                    GlobalBritero.OffensiveTeam = lblHome.Text.Trim
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained <= 0 Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.PTReturnResult = "tb"
                        GlobalBritero.YardageGained = GlobalBritero.YardLine
                        GlobalBritero.YardLine = GameOption.TouchbackPunt
                        PT = 1
                    Else
                        GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained
                        GlobalBritero.PTReturnResult = "ob"
                    End If
                End If
                PT = 1
            ' The base distance follows the first digit, e.g. 61 gives 60 + Variance + xPTZ; PT is
            ' set only on a touchback, so other landings continue to the return code.
            Case "21", "31", "41", "51", "61", "71", "81", "91" 'worm burner'
                GlobalBritero.Turnover = 1
                Select Case GlobalBritero.ResultNumber
                    Case "21" 'punt plus variance
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Poor punt by " & PuntingPlayer & ". "
                        GlobalBritero.YardageGained = 20 + Variance + xPTZ
                    Case "31" 'punt plus variance
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Fair punt by " & PuntingPlayer & ". "
                        GlobalBritero.YardageGained = 30 + Variance + xPTZ
                    Case "41" 'punt plus variance
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Good punt by " & PuntingPlayer & ". "
                        GlobalBritero.YardageGained = 40 + Variance + xPTZ
                    Case "51" 'punt plus variance
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Excellent punt by " & PuntingPlayer & ".  "
                        GlobalBritero.YardageGained = 50 + Variance + xPTZ
                    Case "61" 'punt plus variance'
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Booming punt by " & PuntingPlayer & "!  Sends the returner way back!  "
                        GlobalBritero.YardageGained = 60 + Variance + xPTZ
                    Case "71" 'give away team more yards
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Excellent punt by " & PuntingPlayer & "!  It bounces past the return man and just keeps on going!  "
                        GlobalBritero.YardageGained = 70 + Variance + xPTZ
                    Case "81"
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " What a punt by " & PuntingPlayer & "!  This is going to be a record-breaker!  "
                        GlobalBritero.YardageGained = 80 + Variance + xPTZ
                    Case "91"
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " What a punt by " & PuntingPlayer & "!  This is going to be a record-breaker!  "
                        GlobalBritero.YardageGained = 90 + Variance + xPTZ
                End Select
                ' This is the same goal-line cut as for out-of-bounds punts, with YSN 0 to 9; a
                ' cut to exactly the goal line becomes a touchback below.
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained >= 100 Then
                        YSN = Int(Rnd(1) * 10)
                        GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine - YSN
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained <= 0 Then
                        YSN = Int(Rnd(1) * 10)
                        GlobalBritero.YardageGained = GlobalBritero.YardLine - YSN
                    End If
                End If
                ' Non-touchback landings only move the ball; possession, fair catch and return are
                ' handled after the Select.
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then '->home is punting
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained >= 100 Then
                        GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.PTReturnResult = "tb"
                        GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine
                        GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                        PT = 1
                    Else
                        GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained
                    End If
                Else '->Visitor is Punting
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained <= 0 Then
                        GlobalBritero.OffensiveTeam = lblHome.Text.Trim
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.PTReturnResult = "tb"
                        GlobalBritero.YardageGained = GlobalBritero.YardLine
                        GlobalBritero.YardLine = GameOption.TouchbackPunt
                        PT = 1
                    Else
                        GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained
                    End If
                End If
            Case "44" 'blocked'
                Try
                    GlobalBritero.Turnover = 1
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Blocked!!! "
                    ' A block loses 0 to 9 yards, moving the ball back toward the punting team's
                    ' own goal.
                    GlobalBritero.YardageGained = -Variance 'in 2005 version
                    '----------------------------------------------------
                    If GlobalBritero.OffensiveTeam = lblHome.Text Then
                        ' When the home punt is blocked, the visitor takes over. FL is drawn from
                        ' 0 to 9 until DZone(FL) is 7 or less, and that defender is recorded as
                        ' the recoverer.
                        GlobalBritero.OffensiveTeam = lblVisitor.Text
                        Do
                            FL = Int(Rnd(1) * 10)
                        Loop Until GlobalBritero.DZone(FL) <= 7
                        With Stats
                            .STReturner = CStr(GlobalBritero.DefenseNumber(FL))
                            .STReturnResult = CStr(GlobalBritero.YardageGained)
                            .STPTReturner = CStr(GlobalBritero.DefenseNumber(10))
                            .STTurnoverResult = "BL"
                            '--->Home team punter blocked so they can't run the PR back since it was shanked
                            .STBallCarrier = FL
                        End With
                        ' Adding the negative gain moves the home ball toward 0, and below 1 the
                        ' recovery is a visitor touchdown. Example: punting from the 5 with
                        ' Variance 7 reaches -2, YardageGained becomes OldYardLine 5, and six
                        ' points go to the visitor label for the Quarter.
                        GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.YardageGained
                        If GlobalBritero.YardLine < 1 Then
                            GlobalBritero.YardageGained = GlobalBritero.OldYardLine
                            GlobalBritero.Touchdown = 1
                            Stats.STReturner = CStr(GlobalBritero.DefenseNumber(FL))
                            Stats.STReturnResult = CStr(GlobalBritero.YardageGained)
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Recovered by " & GlobalBritero.DefenseName(FL) & " in the end zone for a touchdown! "
                            Stats.STReturner = CStr(GlobalBritero.DefenseNumber(FL))
                            Stats.STFirstDownTouchDown = "TD"
                            ' Quarter values 1 to 5 select the score label; any other value adds
                            ' no points.
                            Select Case GlobalBritero.Quarter
                                Case 1 : lblVQ1Score.Text = Val(lblVQ1Score.Text) + 6
                                Case 2 : lblVQ2Score.Text = Val(lblVQ2Score.Text) + 6
                                Case 3 : lblVQ3Score.Text = Val(lblVQ3Score.Text) + 6
                                Case 4 : lblVQ4Score.Text = Val(lblVQ4Score.Text) + 6
                                Case 5 : lblVQ5Score.Text = Val(lblVQ5Score.Text) + 6
                            End Select
                        End If
                    Else
                        ' When the visitor punt is blocked, home takes over, and subtracting the
                        ' negative gain moves the ball toward 100.
                        GlobalBritero.OffensiveTeam = lblHome.Text
                        GlobalBritero.OldYardLine = GlobalBritero.YardLine
                        GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.YardageGained
                        Do
                            FL = Int(Rnd(1) * 10)
                        Loop Until GlobalBritero.DZone(FL) <= 7
                        With Stats
                            .STReturner = CStr(GlobalBritero.DefenseNumber(FL))
                            .STReturnResult = CStr(GlobalBritero.YardageGained)
                            .STPTReturner = CStr(GlobalBritero.DefenseNumber(10))
                            .STBallCarrier = FL
                            .STTurnoverResult = "BL"
                        End With
                        ' Past 99 the home side scores, and YardageGained is the distance from the
                        ' old line to the goal, e.g. 4 from the 96.
                        If GlobalBritero.YardLine > 99 Then
                            GlobalBritero.YardageGained = 100 - Val(GlobalBritero.OldYardLine)
                            GlobalBritero.Touchdown = 1
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Recovered by " & GlobalBritero.DefenseName(FL) & " in the end zone for a touchdown! "
                            Stats.STReturner = CStr(GlobalBritero.DefenseNumber(FL))
                            Stats.STReturnResult = CStr(GlobalBritero.YardageGained)
                            Stats.STFirstDownTouchDown = "TD"
                            Select Case GlobalBritero.Quarter
                                Case 1 : lblHQ1Score.Text = Val(lblHQ1Score.Text) + 6
                                Case 2 : lblHQ2Score.Text = Val(lblHQ2Score.Text) + 6
                                Case 3 : lblHQ3Score.Text = Val(lblHQ3Score.Text) + 6
                                Case 4 : lblHQ4Score.Text = Val(lblHQ4Score.Text) + 6
                                Case 5 : lblHQ5Score.Text = Val(lblHQ5Score.Text) + 6
                            End Select
                        End If
                    End If
                    ' blk is kept at label 45; possession was already flipped above, and PT skips
                    ' the later flip.
                    GlobalBritero.PTReturnResult = "blk"
                    PT = 1
                Catch
                    ' An exception in this block skips setting blk and PT, so the play then
                    ' continues to the return code with PT 0.
                    MsgBox("in OutcomeU...blocked punt...Result #44")
                End Try
            Case "45" 'Bad snap picked up by punter
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Bad snap!  " & PuntingPlayer & " will have to run with it! "
                ' On a bad snap, 5 or fewer low-zone defenders let the punter gain Variance yards,
                ' otherwise he loses that many; the ToGo test only adds text.
                Select Case YZZ
                    Case Is <= 5
                        GlobalBritero.YardageGained = Variance
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " A pickup of " & Str(Variance) & " yards. "
                        If Variance >= GlobalBritero.ToGo Then GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " What a break for " & PuntingPlayer & ". "
                    Case Else
                        GlobalBritero.YardageGained = -Variance
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Loss of " & Str(Variance) & " for " & PuntingPlayer & "!  "
                End Select
                ' Time use copies the speed-setting block after the Select, because this branch
                ' exits before reaching it.
                Select Case lblSpeedSetting.Text
                    Case "HurryUp", "HurryUp."
                        If Int(Rnd(1) * 2) = 1 Then GlobalBritero.TimeUsedHuddle = 1 Else GlobalBritero.TimeUsedHuddle = 2
                    Case "SlowDown"
                        GlobalBritero.TimeUsedHuddle = PlayClock / 10
                    Case Else
                        If Int(Rnd(1) * 2) = 1 Then GlobalBritero.TimeUsedHuddle = 3 Else GlobalBritero.TimeUsedHuddle = PlayClock / 10
                End Select
                GlobalBritero.DownInfluence = 2
                ' Leaves with possession, Turnover and lblSpeedSetting unchanged and without
                ' calling StartingPlatoons; nothing else in this method reads DownInfluence.
                Exit Sub
            Case "72" 'End Zone Punt
                GlobalBritero.Turnover = 1
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Incredible punt by " & PuntingPlayer & "!  This one is through the end zone.  Touchback.  "
                If GlobalBritero.OffensiveTeam = lblHome.Text Then
                    ' An end-zone punt is always a touchback, and YardageGained is the distance to
                    ' the goal, e.g. 65 for a home punt from its 35.
                    GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine
                    GlobalBritero.OffensiveTeam = lblVisitor.Text
                    GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                Else
                    GlobalBritero.YardageGained = GlobalBritero.YardLine
                    GlobalBritero.OffensiveTeam = lblHome.Text
                    GlobalBritero.YardLine = GameOption.TouchbackPunt
                End If
                GlobalBritero.PTReturnResult = "tb"
                PT = 1
            ' This code changes nothing; with PT 0 it flows to the possession flip and return
            ' code, and doFairCatch stays 0, so no fair-catch roll is made.
            Case "88" 'Fair catch
        End Select
        ' PuntYards is taken here, before rolls or returns change YardageGained; the rolling-ball
        ' paths below overwrite it.
        GlobalBritero.PuntYards = GlobalBritero.YardageGained
        '<-------------- End Deltas
        If GlobalBritero.ResultNumber <> "18" Then
            '---------------------------------------------------------------------------------
            ' Point of View Code---------------------------------------------------------
            '------------------------------------------------------------------------------
            ' VISUAL POINTS OF VIEW
            ' Purpose only to set up Time Used the punting team displays when it changes possession
            Select Case lblSpeedSetting.Text
                ' HurryUp uses 1 or 2 at even odds, SlowDown uses PlayClock / 10, and any other
                ' setting picks 3 or PlayClock / 10 at even odds.
                Case "HurryUp", "HurryUp." : If Int(Rnd(1) * 2) = 1 Then GlobalBritero.TimeUsedHuddle = 1 Else GlobalBritero.TimeUsedHuddle = 2
                Case "SlowDown" : GlobalBritero.TimeUsedHuddle = PlayClock / 10
                Case Else : If Int(Rnd(1) * 2) = 1 Then GlobalBritero.TimeUsedHuddle = 3 Else GlobalBritero.TimeUsedHuddle = PlayClock / 10
            End Select
            lblSpeedSetting.Text = "Normal"
        End If ' When using the Delay of Game, for visual POV they don't change possession until the ball is snapped chk Timeused section for it
        ' TimeUsed starts at 1; a return touchdown adds one more.
        GlobalBritero.TimeUsed = 1
        ' ATT_PUNT defaults to 0 and is assigned only after the jump test, so paths that jump to
        ' label 45 store 0 as PTReturner.
        Dim ATT_PUNT As Short
        If PT <> 0 Then GoTo 45 'changes the posession for blocked punts and short arm
        
        '-------------------------------------------------------------------------------------------------------------------
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Else GlobalBritero.OffensiveTeam = lblHome.Text.Trim
        ' From here the returner is read from DefenseNumber and the coverage player from
        ' OffenseNumber.
        GlobalBritero.Turnover = 1
        ' Uses the same Doice <= YZZ test as the column choice: 310 when true, 311 otherwise.
        If Doice <= YZZ Then PlayBritero.PlayCurrentRecord = 310 Else PlayBritero.PlayCurrentRecord = 311
        ' Carrier, OffPlayer, AttackedZone, D10 and D20 are read only after ThrowDice, MoveOffense
        ' and Identify, so reordering these calls would change the values the return code sees.
        Call ThrowDice()
        Try : Call MoveOffense()
        Catch : MsgBox("in OutcomeU...MoveOffense")
        End Try
        ' Errors from Identify are swallowed with no message.
        Try : Call Identify()
        Catch
        End Try

        ' The return man's number is kept for PTReturner at the end.
        ATT_PUNT = GlobalBritero.DefenseNumber(GlobalBritero.Carrier)
        '<-Exp---------------------------------------------------------------------
        '-->becomes doFairCatch=1 in punt code
        If doFairCatch = 1 Then
            If GlobalBritero.Carrier > 10 Then MsgBox("in OutcomeU...Carrier>10")
            ' A fair catch happens when D20 is at or below the returner's PRFAIRCATCH, e.g.
            ' PRFAIRCATCH 12 and D20 9. The spot is shown as 50 - |50 - YardLine|, so 72 reads as
            ' the 28.
            If GlobalBritero.D20 <= Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.Carrier) & "]/PRFAIRCATCH").InnerText.Trim) Then
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.Carrier) & "]/LAST_NAME").InnerText.Trim & " makes the fair catch at the " & Str(50 - Math.Abs(50 - GlobalBritero.YardLine)) & " yard line.  A punt of " & GlobalBritero.YardageGained.ToString & " yards. "
                ' Clearing YardageGained and setting PR skips the return section; PuntYards
                ' already holds the punt distance.
                GlobalBritero.YardageGained = 0
                PR = 1
                GlobalBritero.PTReturnResult = "fc"
            Else
                Call ThrowDice() 'throw dice for play by play
            End If
        End If '<------->
        '----------------------------------------->
        '----------------------------------------->
        Dim RunbackPositionLetter As String
        Dim RunbackLongFreq As Integer
        Dim RunbackLong As String
        '->   Defensive Unit Only
        If GlobalBritero.AttackedZone < 0 Or GlobalBritero.AttackedZone > 10 Then GlobalBritero.AttackedZone = 0
        '-
        If GlobalBritero.OffPlayer > 10 Then MsgBox("in OutcomeU...OffPlayer>10")
        If PR = 0 Then
            ' The returner's PRRATING, read through OffPlayer, is matched against the coverage
            ' PCRATING, and the returner's chart is used when D10 is at most their difference.
            ' Example: 7 against 3 gives 4, so D10 of 1 to 4 favors the returner. The chart
            ' letters come through Carrier.
            GlobalBritero.OffensePoints = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.OffPlayer) & "]/PRRATING").InnerText.Trim)
            GlobalBritero.DefensePoints = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(GlobalBritero.AttackedZone) & "]/PCRATING").InnerText.Trim)
            lblOffenseMatch.Text = GlobalBritero.DefenseName(GlobalBritero.OffPlayer) & " " & GlobalBritero.OffensePoints.ToString
            lblDefenseMatch.Text = GlobalBritero.OffenseName(GlobalBritero.AttackedZone) & " " & GlobalBritero.DefensePoints.ToString
            If GlobalBritero.D10 <= GlobalBritero.OffensePoints - GlobalBritero.DefensePoints Then
                RunbackPositionLetter = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.Carrier) & "]/PRLETTER").InnerText.Trim
                RunbackLongFreq = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.Carrier) & "]/PRLONGFREQ").InnerText.Trim)
                RunbackLong = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.Carrier) & "]/PRLONG").InnerText.Trim
                ' The stars show on screen which side won the matchup.
                lblOStar.Visible = True
                lblDStar.Visible = False
            Else
                RunbackPositionLetter = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(GlobalBritero.AttackedZone) & "]/PCLETTER").InnerText.Trim
                ' A coverage win passes a fixed long frequency of 2 and long value "11" to
                ' Runback.
                RunbackLongFreq = 2
                RunbackLong = "11" '1 yard on screen
                lblOStar.Visible = False
                lblDStar.Visible = True
            End If
            GlobalBritero.BC = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.Carrier) & "]/LAST_NAME").InnerText.Trim
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Punt of " & GlobalBritero.YardageGained.ToString & " yards. "
            ' After the flip, a home receiver means the visitor punted toward 0. Inside the 10
            ' there is no return; past -5 it is a touchback, and from -5 to 0 the ball is pulled
            ' out 10 yards. Example: -3 becomes 7 and the punt loses 10 yards.
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                If GlobalBritero.YardLine < 10 Then RunbackResult = 1
                If GlobalBritero.YardLine <= 0 Then
                    If GlobalBritero.YardLine < -5 Then 'touchback
                        RunbackResult = 2
                    Else : GlobalBritero.YardLine = GlobalBritero.YardLine + 10
                        GlobalBritero.YardageGained = GlobalBritero.YardageGained - 10
                        RunbackResult = 1
                    End If
                End If
            Else
                ' Mirror for a home punt toward 100: past 90 there is no return, beyond 105 it is
                ' a touchback, and from 100 to 105 the ball is pulled back to 90 to 95.
                If GlobalBritero.YardLine > 90 Then RunbackResult = 1
                If GlobalBritero.YardLine >= 100 Then
                    If GlobalBritero.YardLine > 105 Then 'touchback
                        RunbackResult = 2
                    Else : GlobalBritero.YardLine = GlobalBritero.YardLine - 10
                        GlobalBritero.YardageGained = GlobalBritero.YardageGained - 10
                        RunbackResult = 1
                    End If
                End If
            End If
            ' Between the 20 and the 80, a draw of 1 to 10 out of 100 also denies a return.
            If GlobalBritero.YardLine >= 20 And GlobalBritero.YardLine <= 80 Then If Int(Rnd(1) * 100 + 1) <= 10 Then RunbackResult = 1 'Prevent punters from outkicking PR
            ' With no return, one draw in six (Variancede 1 to 6 of 36) bounces the ball back 0 to
            ' 9 yards toward the punter; otherwise it rolls 1 to 20 yards further and is downed or
            ' reaches the end zone.
            If RunbackResult = 1 Then 'Backwards punt
                Dim RunbackVariance2 As Integer
                RunbackVariance2 = Int(Rnd(1) * 20 + 1)
                Dim RunbackVariance As Integer
                RunbackVariance = Int(Rnd(1) * 10)
                Dim Variancede As Integer
                Variancede = Int(Rnd(1) * 36 + 1)
                If Variancede <= 6 Then
                    GlobalBritero.YardageGained = GlobalBritero.YardageGained - RunbackVariance
                    GlobalBritero.PuntYards = GlobalBritero.YardageGained
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball takes a crazy bounce and goes backwards! "
                    ' OffensiveTeam is the receiver here, so a home receiver means the ball
                    ' bounces back toward 100.
                    If GlobalBritero.OffensiveTeam = lblHome.Text Then GlobalBritero.YardLine = GlobalBritero.YardLine + RunbackVariance
                    If GlobalBritero.OffensiveTeam = lblVisitor.Text Then GlobalBritero.YardLine = GlobalBritero.YardLine - RunbackVariance
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " It's downed at the " & Str(50 - Math.Abs(50 - GlobalBritero.YardLine)) & " yard line. "
                    GlobalBritero.PTReturnResult = "nr"
                Else 'Runback
                    GlobalBritero.YardageGained = GlobalBritero.YardageGained + RunbackVariance2
                    If GlobalBritero.OffensiveTeam = lblVisitor.Text Then
                        ' With the visitor receiving, the ball rolls toward 100. Example: at 85
                        ' after a 40-yard punt, a roll of 18 makes YardageGained 58, and reaching
                        ' 100 sets PuntYards to 100 - 85 + 58 - 18 = 55.
                        If GlobalBritero.YardLine + RunbackVariance2 >= 100 Then
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball rolls into the end zone for a touchback. "
                            GlobalBritero.PuntYards = 100 - GlobalBritero.YardLine + GlobalBritero.YardageGained - RunbackVariance2
                            GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                            GlobalBritero.PTReturnResult = "tb"
                        Else
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball is downed at the " & Str(50 - Math.Abs(50 - (GlobalBritero.YardLine + RunbackVariance2))) & " yardline! "
                            GlobalBritero.PuntYards = GlobalBritero.YardageGained
                            GlobalBritero.PTReturnResult = "nr"
                            GlobalBritero.YardLine = GlobalBritero.YardLine + RunbackVariance2
                        End If
                    Else 'home team
                        ' With home receiving, the ball rolls toward 0; at 0 or below it is a
                        ' touchback, with PuntYards YardLine + YardageGained - RunbackVariance2.
                        If GlobalBritero.YardLine - RunbackVariance2 <= 0 Then
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball rolls into the end zone for a touchback. "
                            GlobalBritero.PuntYards = GlobalBritero.YardLine + GlobalBritero.YardageGained - RunbackVariance2
                            GlobalBritero.YardLine = GameOption.TouchbackPunt
                            GlobalBritero.PTReturnResult = "tb"
                        Else
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball is downed at the " & Str(50 - Math.Abs(50 - (GlobalBritero.YardLine - RunbackVariance2))) & " yardline! "
                            GlobalBritero.PTReturnResult = "nr"
                            GlobalBritero.PuntYards = GlobalBritero.YardageGained
                            GlobalBritero.YardLine = GlobalBritero.YardLine - RunbackVariance2
                        End If
                    End If
                End If
                ' Leaves before label 45, so StartingPlatoons, the speed-setting reset and the
                ' PTReturner assignment do not run on this path.
                Exit Sub
            ElseIf RunbackResult = 2 Then 'touchback
                ' Touchback from the goal-line test: PuntYards comes from YardLine and the spot
                ' from TouchbackPunt, and the method exits before label 45.
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The ball rolls through the end zone for a touchback. "
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    GlobalBritero.PuntYards = 100 - GlobalBritero.YardLine
                    GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                    GlobalBritero.PTReturnResult = "tb"
                Else : GlobalBritero.PuntYards = GlobalBritero.YardLine
                    GlobalBritero.YardLine = GameOption.TouchbackPunt
                    GlobalBritero.PTReturnResult = "tb"
                End If
                Exit Sub
            Else
                ' On a live return, YardageGained is cleared before Runback, which works from the
                ' chart letter, long value and frequency chosen above; the yard line afterwards
                ' decides touchdown or touchback.
                GlobalBritero.YardageGained = 0
                Runback(RunbackPositionLetter, RunbackLong, RunbackLongFreq)
                ' A visitor returner runs toward 0: below 1 is a visitor touchdown and past 99 a
                ' touchback.
                If GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Then
                    If GlobalBritero.YardLine < 1 Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchdown! "
                        GlobalBritero.Touchdown = 1
                        Stats.STFirstDownTouchDown = "TD"
                        GlobalBritero.Down = 1
                        Select Case GlobalBritero.Quarter
                            Case 1 : lblVQ1Score.Text = Val(lblVQ1Score.Text) + 6
                            Case 2 : lblVQ2Score.Text = Val(lblVQ2Score.Text) + 6
                            Case 3 : lblVQ3Score.Text = Val(lblVQ3Score.Text) + 6
                            Case 4 : lblVQ4Score.Text = Val(lblVQ4Score.Text) + 6
                            Case 5 : lblVQ5Score.Text = Val(lblVQ5Score.Text) + 6
                        End Select
                    End If
                    If GlobalBritero.YardLine > 99 Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.YardLine = 100 - GameOption.TouchbackPunt
                    End If
                Else
                    ' A home returner runs toward 100: past 99 is a home touchdown and below 1 a
                    ' touchback.
                    If GlobalBritero.YardLine > 99 Then
                        GlobalBritero.Touchdown = 1
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchdown! "
                        Stats.STFirstDownTouchDown = "TD"
                        GlobalBritero.Down = 1
                        Select Case GlobalBritero.Quarter
                            Case 1 : lblHQ1Score.Text = Val(lblHQ1Score.Text) + 6
                            Case 2 : lblHQ2Score.Text = Val(lblHQ2Score.Text) + 6
                            Case 3 : lblHQ3Score.Text = Val(lblHQ3Score.Text) + 6
                            Case 4 : lblHQ4Score.Text = Val(lblHQ4Score.Text) + 6
                            Case 5 : lblHQ5Score.Text = Val(lblHQ5Score.Text) + 6
                        End Select
                    End If
                    If GlobalBritero.YardLine < 1 Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Touchback. "
                        GlobalBritero.YardLine = GameOption.TouchbackPunt
                    End If
                End If
                ' On a return touchdown, the return yards go into PTReturnResult and StatsKeeper2
                ' records the play. Down and distance reset to 1 and 10, and AbortStatsKeep is set
                ' before leaving without StartingPlatoons.
                If GlobalBritero.Touchdown = 1 Then
                    GlobalBritero.TimeUsed = GlobalBritero.TimeUsed + 1
                    Stats.STFirstDownTouchDown = "TD"
                    GlobalBritero.PTReturner = ATT_PUNT
                    GlobalBritero.PTReturnResult = GlobalBritero.ReturnYards '->nexthead ('Blue Arrow Style
                    GlobalBritero.ReturnYards = 0
                    Try : Call StatsKeeper2()
                    Catch ex As Exception
                        MsgBox("in OutcomeU...StatsKeeper2")
                    End Try
                    GlobalBritero.Down = 1
                    GlobalBritero.ToGo = 10
                    GlobalBritero.AbortStatsKeep = True
                    Exit Sub
                End If
            End If
        End If
45:     lblSpeedSetting.Text = "Normal"
        ' Shared ending for PT results, fair catches and non-scoring returns; the speed setting is
        ' reset just above.
        Call StartingPlatoons()
        ' Coded results keep their code, and any other value is replaced by ReturnYards.
        Select Case GlobalBritero.PTReturnResult
            Case "nr", "tb", "ob", "blk", "fc" 'do nothing
            Case Else
                GlobalBritero.PTReturnResult = GlobalBritero.ReturnYards '->nexthead ('Blue Arrow Style
        End Select
        ' ReturnYards is cleared for the next play after being copied.
        GlobalBritero.ReturnYards = 0
        ' ATT_PUNT is 0 on the paths that jumped here through PT.
        GlobalBritero.PTReturner = ATT_PUNT
    End Sub

#End Region
    
End Class
