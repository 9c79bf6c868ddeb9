' Resolves two pass-play outcomes on the game form: a pass the defense gets its hands on, and a
' quarterback scramble. Both read and write shared play state in GlobalBritero and StatsBritero,
' pull player ratings from the xmlStats document by PLAYER position, append narration to
' PlayByPlay, and set TimeUsed from the speed label. Intercept either records an incomplete pass
' or flips possession, respots the ball, and hands control to Runback and then StartingPlatoons.
' Scramble picks a matchup, calls Columchk, reads ResultNumber, and turns that code into yardage,
' penalties, injuries or a fumble before capping the gain at the goal line. Ball positions run
' toward 100 for the home offense and toward 0 for the visitor.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decides whether a throw reaching the defender at DefPlayer is picked off. x is the
    ''' threshold: with Touchdown at zero, the pass is intercepted only when the 1 to 20 roll is at
    ''' most x, so x = 5 gives a 5 in 20 chance. A nonzero Touchdown always takes the deflection
    ''' branch.
    ''' </summary>
    Sub Intercept(ByVal x As Integer) 'Offensive Player has been throated, Interceptible more often.
        Dim D20 As Integer = CInt(Int(20 * Rnd() + 1))
        ' A defender index above 11 is stored as slot + 20. It is reduced to the plain slot before
        ' DefenseName is indexed, and the reduced value stays in GlobalBritero.DefPlayer after this
        ' method.
        If GlobalBritero.DefPlayer > 11 Then GlobalBritero.DefPlayer = CShort(GlobalBritero.DefPlayer - 20)
        If (D20 > x) Or (GlobalBritero.Touchdown <> 0) Then 'Deflected Pass
            ' The same roll that beat x picks the wording. For example, x = 5 and D20 = 12 lands
            ' in the 9 to 16 band.
            Select Case D20
                Case Is <= 8
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Knocked away and almost intercepted by " & GlobalBritero.DefenseName(GlobalBritero.DefPlayer) & "! Incomplete. "
                Case Is <= 16
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " In and out of " & GlobalBritero.DefenseName(GlobalBritero.DefPlayer) & "'s hands! Incomplete. "
                Case Else
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Intercepted and dropped by " & GlobalBritero.DefenseName(GlobalBritero.DefPlayer) & "! Incomplete. "
            End Select
            ' Lowercase i marks an incompletion the defense touched, and the completed pick
            ' further down writes uppercase I.
            StatsBritero.Stats.STTurnoverResult = "i"
            GlobalBritero.YardageGained = 0
            ' Tempo labels map to a clock cost of 1, 3 or 2, and any unrecognised text gets the
            ' middle value.
            Select Case lblSpeedSetting.Text 'Time management
                Case "HurryUp", "HurryUp."
                    GlobalBritero.TimeUsed = 1 'normal time used
                Case "Slow"
                    GlobalBritero.TimeUsed = 3 'normal time used
                Case Else
                    GlobalBritero.TimeUsed = 2 'normal time used
            End Select
            Exit Sub
        Else 'intercepted
            ' The home offense moves toward 100, so the landing spot is YardLine plus
            ' YardageGained. A spot from 100 to 109 is the end zone and anything past 109 is out.
            ' Example: YardLine 95 with 12 gained gives 107, an end-zone pick.
            If GlobalBritero.OffensiveTeam = lblHome.Text Then
                Dim Endzone As Short = CShort(GlobalBritero.YardLine + GlobalBritero.YardageGained)
                ' The out-of-bounds exits return before TimeUsed is assigned, so the clock cost
                ' stays whatever an earlier step left.
                If Endzone > 109 Then
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " He's ruled out of the end zone.  Incomplete. "
                    GlobalBritero.YardageGained = 0
                    StatsBritero.Stats.STTurnoverResult = "i"
                    Exit Sub
                ElseIf Endzone < 100 Then
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay
                Else
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Intercepted in the end zone. "
                End If
            Else
                ' The visitor moves toward 0, so the landing spot is YardLine minus YardageGained.
                ' A spot from -9 to 0 is the end zone and anything below -9 is out.
                Dim Endzone As Short = CShort(GlobalBritero.YardLine - GlobalBritero.YardageGained)
                If Endzone < (-9) Then
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " He's ruled out of the end zone.  Incomplete. "
                    GlobalBritero.YardageGained = 0
                    StatsBritero.Stats.STTurnoverResult = "i"
                    Exit Sub
                ElseIf Endzone > 0 Then
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay
                Else
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Intercepted in the end zone. "
                End If
            End If
            ' From here the pick stands, and the speed label is reset so the new possession starts
            ' at normal tempo.
            StatsBritero.Stats.STTurnoverResult = "I"
            lblSpeedSetting.Text = "Normal"
            ' Possession flips to the other team and the ball is respotted at the catch point. The
            ' new offense attacks the opposite goal, so ToGo shrinks near that goal. A visitor
            ' spotted at 7 gets ToGo 7, and a home team spotted at 94 gets ToGo 6.
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
                GlobalBritero.Down = 1
                GlobalBritero.YardLine = CShort(GlobalBritero.YardLine + GlobalBritero.YardageGained)
                If GlobalBritero.YardLine < 10 Then
                    GlobalBritero.ToGo = GlobalBritero.YardLine
                Else
                    GlobalBritero.ToGo = 10
                End If
                GlobalBritero.Turnover = 1
            Else
                GlobalBritero.OffensiveTeam = lblHome.Text.Trim
                GlobalBritero.Down = 1
                GlobalBritero.YardLine = CShort(GlobalBritero.YardLine - GlobalBritero.YardageGained)
                If GlobalBritero.YardLine > 90 Then
                    GlobalBritero.ToGo = CShort(100 - GlobalBritero.YardLine)
                Else
                    GlobalBritero.ToGo = 10
                End If
                GlobalBritero.Turnover = 1
            End If
            ' BC is set to the interceptor's name, which the narration below prints.
            GlobalBritero.BC = GlobalBritero.DefenseName(GlobalBritero.DefPlayer)

            ' The return letter, long-return value and long-frequency value come from the PLAYER
            ' element at the position DefenseNumber gives, and XPath positions start at 1. If no
            ' element matches, SelectSingleNode returns Nothing and reading InnerText throws.
            Dim IntByLetter As String = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer) & "]/RETLETTER").InnerText.Trim
            Dim RetLong As Integer = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer) & "]/LONGFREQ").InnerText.Trim
            Dim IntLong As String = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer) & "]/RETLONG").InnerText.Trim
            Dim Areeee As String
            ' Areeee names the half of the field where the ball now sits, and a spot above 50 is
            ' the visitor's side.
            If GlobalBritero.YardLine > 50 Then
                Areeee = lblVisitor.Text.Trim
            Else
                Areeee = lblHome.Text.Trim
            End If
            ' The spot is printed as the distance from the nearer goal. YardLine 70 reads as the
            ' visitor 30, and YardLine 30 as the home 30. Str puts a leading space before positive
            ' numbers.
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Intercepted by " & GlobalBritero.BC.Trim & " at the " & Areeee & " " & Str(50 - (Math.Abs(50 - (GlobalBritero.YardLine)))) & "! "
            GlobalBritero.Returner = GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer)
            ' Passes the letter, then the RETLONG text, then the LONGFREQ number, which is not the
            ' order the three values were read in.
            Runback(IntByLetter, IntLong, RetLong)
            ' AbortStatsKeep is raised unless the return left Touchdown at exactly 1.
            If Val(GlobalBritero.Touchdown) <> 1 Then GlobalBritero.AbortStatsKeep = True
            ' The label was set to Normal before Runback, so unless that call changes it, the Else
            ' cost of 4 applies. At each tempo a pick costs two more units than a deflection.
            Select Case lblSpeedSetting.Text  'Time management
                Case "HurryUp", "HurryUp."
                    GlobalBritero.TimeUsed = 3  'normal time used
                Case "Slow"
                    GlobalBritero.TimeUsed = 5  'normal time used
                Case Else
                    GlobalBritero.TimeUsed = 4  'normal time used
            End Select
            ' StartingPlatoons runs last, once possession, spot and clock cost are all settled.
            StartingPlatoons()
        End If
    End Sub
    ''' <summary>
    ''' Resolves a quarterback run. A rating matchup decides which column Columchk reads, and the
    ''' resulting code becomes yardage and side effects. Losses are kept only as sacks, the gain is
    ''' capped at the goal line, and the clock cost is set.
    ''' </summary>
    Sub Scramble()
        Dim ScrambleDone As Short
        ' This roll spans only 1 to 5. Func spans 0 to 9 and supplies the units digit for the
        ' ranged results below.
        Dim D20 As Integer = CInt(Int((5 * Rnd()) + 1))
        Dim Func As Integer = CInt(Int(10 * Rnd()))
        ' D6 gets the 2 to 12 sum of two six-sided rolls and D10 gets a 0 to 9 roll, both kept in
        ' shared state.
        GlobalBritero.D6 = CShort(Int(6 * Rnd() + 1) + Int(6 * Rnd() + 1))
        GlobalBritero.D10 = CShort(Int(Rnd() * 10))
        GlobalBritero.PlayType = "R"
        StatsBritero.Stats.STReceiver = ""
        GlobalBritero.OldPlayByPlay = "SCRAMBLE"
        ' When defender slot 5 carries special code 44, that player's RatA is matched against the
        ' quarterback's RatB. Otherwise no one is matched: DefPlayer 11 stands for none and
        ' defense points are 0.
        If GlobalBritero.DSpecial(5) = "44" Then 'Is defense guy a QB Spy?
            GlobalBritero.DefensePoints = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(5) & "]/RatA").InnerText.Trim))
            GlobalBritero.DefPlayer = 5
            lblDefenseMatch.Text = GlobalBritero.DefenseName(5) & " " & GlobalBritero.DefensePoints.ToString
            GlobalBritero.OffensePoints = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/RatB").InnerText.Trim))
            GlobalBritero.OffPlayer = 0
            lblOffenseMatch.Text = GlobalBritero.OffenseName(0) & " " & GlobalBritero.OffensePoints.ToString
        Else
            GlobalBritero.DefensePoints = 0
            GlobalBritero.DefPlayer = 11
            lblDefenseMatch.Text = "None " & GlobalBritero.DefensePoints.ToString
            GlobalBritero.OffensePoints = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/RatB").InnerText.Trim))
            GlobalBritero.OffPlayer = 0
            lblOffenseMatch.Text = GlobalBritero.OffenseName(0) & " " & GlobalBritero.OffensePoints.ToString
        End If
        StatsBritero.Stats.STMatchupOffense = CStr(GlobalBritero.OffenseNumber(GlobalBritero.OffPlayer))
        ' DefPlayer is only 5 or 11 at this point, so only the first two cases fire here. The
        ' others follow the shared encoding where 20 and above means slot plus 20.
        Select Case GlobalBritero.DefPlayer
            Case Is < 11
                StatsBritero.Stats.STMatchupDefense = GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer).ToString()
            Case 11
                StatsBritero.Stats.STMatchupDefense = "None"
            Case Is >= 20
                StatsBritero.Stats.STMatchupDefense = GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer - 20).ToString()
            Case Else
                StatsBritero.Stats.STMatchupDefense = GlobalBritero.DefenseNumber(10).ToString()
        End Select
        ' Both possession branches do the same work. The label is rewritten with the trimmed name,
        ' or with plain None when there is no matchup.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            GlobalBritero.BC = RTrim(GlobalBritero.OffenseName(0))
            Select Case GlobalBritero.DefPlayer
                Case Is < 11
                    lblDefenseMatch.Text = GlobalBritero.DefenseName(GlobalBritero.DefPlayer).Trim & " " & CStr(GlobalBritero.DefensePoints)
                Case 11
                    lblDefenseMatch.Text = "None"
                Case Else
                    lblDefenseMatch.Text = GlobalBritero.DefenseName(GlobalBritero.DefPlayer - 20).Trim & "^2 " & CStr(GlobalBritero.DefensePoints)
            End Select
            GlobalBritero.OffenseName(0) = RTrim(GlobalBritero.OffenseName(0))
        Else
            GlobalBritero.BC = RTrim(GlobalBritero.OffenseName(0))
            Select Case GlobalBritero.DefPlayer
                Case Is < 11
                    lblDefenseMatch.Text = GlobalBritero.DefenseName(GlobalBritero.DefPlayer).Trim & " " & CStr(GlobalBritero.DefensePoints)
                Case 11
                    lblDefenseMatch.Text = "None"
                Case Else
                    lblDefenseMatch.Text = GlobalBritero.DefenseName(GlobalBritero.DefPlayer - 20).Trim & "^2 " & CStr(GlobalBritero.DefensePoints)
            End Select
            GlobalBritero.OffenseName(0) = RTrim(GlobalBritero.OffenseName(0))
        End If
        ' The quarterback wins the matchup when D10 is below the rating gap, and always when there
        ' is no defender. Example: RatB 7 against RatA 3 gives a gap of 4, so D10 from 0 to 3
        ' wins, a 40 percent chance.
        If (GlobalBritero.D10 < (GlobalBritero.OffensePoints - GlobalBritero.DefensePoints)) Or (GlobalBritero.DefPlayer = 11) Then
            GlobalBritero.WinningPlayer = GlobalBritero.OffenseNumber(0)
            GlobalBritero.Carrier = 0
            GlobalBritero.WinningColumn = "B"
        Else
            GlobalBritero.WinningPlayer = CShort(GlobalBritero.DefenseNumber(5))
            GlobalBritero.Carrier = 0
            GlobalBritero.WinningColumn = "A"
        End If
        ' ResultNumber is read as a two-digit code once Columchk has run with the winning player
        ' and column set above.
        Columchk()
        ' Codes not listed, and 88, leave YardageGained at whatever value it already held.
        Select Case GlobalBritero.ResultNumber
            Case "00"
                GlobalBritero.YardageGained = 0
            Case "01"
                GlobalBritero.YardageGained = 1
            Case "02"
                GlobalBritero.YardageGained = 2
            Case "03"
                GlobalBritero.YardageGained = 3
            Case "04"
                GlobalBritero.YardageGained = 4
            Case "05"
                GlobalBritero.YardageGained = 5
            Case "06"
                GlobalBritero.YardageGained = 6
            Case "07"
                GlobalBritero.YardageGained = 7
            Case "08"
                GlobalBritero.YardageGained = 8
            Case "09"
                GlobalBritero.YardageGained = 9
            Case "10"
                ' On long yardage, code 10 gives 10 yards. Otherwise a D20 of 1 to 4 gains exactly
                ' ToGo and a 5 gains one yard short. Example: ToGo 7 with D20 3 gains 7, and with
                ' D20 5 gains 6.
                If Val(lblToGo.Text) > 10 Then
                    GlobalBritero.YardageGained = 10
                ElseIf D20 < 5 Then
                    GlobalBritero.YardageGained = CShort(lblToGo.Text)
                Else
                    GlobalBritero.YardageGained = CShort(Val(lblToGo.Text) - 1)
                End If
            Case "11"
                GlobalBritero.YardageGained = CShort(10 + Func)
            Case "12"
                GlobalBritero.YardageGained = CShort(10 + Func)
                GlobalBritero.PenaltyOnPlay = "Yes"
            ' These penalty codes set only the flag and keep the earlier yardage.
            Case "15", "18"
                GlobalBritero.PenaltyOnPlay = "Yes"
            Case "19", "20", "28", "35", "37"
                GlobalBritero.YardageGained = CShort(Func)
                GlobalBritero.PenaltyOnPlay = "Yes"
            Case "21"
                GlobalBritero.YardageGained = CShort(20 + Func)
            Case "22"
                GlobalBritero.YardageGained = 0
                ' Injury codes set their yardage first and then call Injury.
                Injury()
            Case "24"
                GlobalBritero.YardageGained = CShort(Func)
                Injury()
            Case "25"
                GlobalBritero.YardageGained = CShort(10 + Func)
                Injury()
            Case "27"
                GlobalBritero.YardageGained = CShort(20 + Func)
                Injury()
            Case "29"
                GlobalBritero.YardageGained = CShort(10 + Func)
                GlobalBritero.PenaltyOnPlay = "Yes"
            Case "31"
                GlobalBritero.YardageGained = CShort(30 + Func)
            Case "36", "38"
                GlobalBritero.YardageGained = CShort(10 + Func)
                GlobalBritero.PenaltyOnPlay = "Yes"
            Case "39"
                GlobalBritero.PenaltyOnPlay = "Yes"
            Case "41"
                GlobalBritero.YardageGained = CShort(40 + Func)
            Case "51"
                GlobalBritero.YardageGained = CShort(50 + Func)
            ' Codes 54 to 59 write their own narration, set RushYards and call Fumble with the
            ' carrier's FUMBLE rating. ScrambleDone then suppresses the generic gain text.
            Case "54"
                GlobalBritero.YardageGained = 0
                GlobalBritero.RushYards = 0
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " has to run.  He's stopped for no gain. "
                Fumble(CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/FUMBLE").InnerText.Trim)))
                ScrambleDone = 1
            Case "55"
                GlobalBritero.YardageGained = CShort(Func)
                GlobalBritero.RushYards = CShort(Func)
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " has to run. He picks up about " & Str(Func) & " and gets popped! "
                Fumble(CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/FUMBLE").InnerText.Trim)))
                ScrambleDone = 1
            Case "56"
                GlobalBritero.YardageGained = CShort(10 + Func)
                GlobalBritero.RushYards = CShort(10 + Func)
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " has to run.  He's got a lot of room, but loses the ball! "
                Fumble(CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/FUMBLE").InnerText.Trim)))
                ScrambleDone = 1
            Case "57"
                GlobalBritero.YardageGained = CShort(20 + Func)
                GlobalBritero.RushYards = CShort(20 + Func)
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " has to run.  He's got a lot of green ahead of him...nice gain! "
                Fumble(CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/FUMBLE").InnerText.Trim)))
                ScrambleDone = 1
            Case "58"
                GlobalBritero.YardageGained = CShort(30 + Func)
                GlobalBritero.RushYards = CShort(30 + Func)
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " has to run.  Big lane for him to run through! "
                Fumble(CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/FUMBLE").InnerText.Trim)))
                ScrambleDone = 1
            Case "59"
                GlobalBritero.YardageGained = CShort(40 + Func)
                GlobalBritero.RushYards = CShort(40 + Func)
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " has to run.  He's in cruise control!  A big pickup before he's brought down! "
                Fumble(CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/FUMBLE").InnerText.Trim)))
                ScrambleDone = 1
            Case "61"
                GlobalBritero.YardageGained = CShort(60 + Func)
            Case "71"
                GlobalBritero.YardageGained = CShort(70 + Func)
            Case "81"
                GlobalBritero.YardageGained = CShort(80 + Func)
            ' Code 82 loses 0 to 9 yards, and codes 83 to 87 lose 1 to 5 yards.
            Case "82"
                GlobalBritero.YardageGained = CShort(0 - Func)
            Case "83"
                GlobalBritero.YardageGained = -1
            Case "84"
                GlobalBritero.YardageGained = -2
            Case "85"
                GlobalBritero.YardageGained = -3
            Case "86"
                GlobalBritero.YardageGained = -4
            Case "87"
                GlobalBritero.YardageGained = -5
            Case "88" 'Routine
            ' Code 89 runs exactly to the goal: 100 minus YardLine for home, and YardLine for the
            ' visitor.
            Case "89"
                If GlobalBritero.OffensiveTeam = lblHome.Text Then
                    GlobalBritero.YardageGained = CShort(100 - GlobalBritero.YardLine)
                Else
                    GlobalBritero.YardageGained = GlobalBritero.YardLine
                End If
            Case "90"
                GlobalBritero.YardageGained = CShort(Func)
            Case "91"
                GlobalBritero.YardageGained = CShort(90 + Func)
        End Select
        ' A loss stands, and is logged as a sack, only when the matched defender's DZone is 7 or
        ' less. With no defender, or a deeper zone, the loss becomes no gain, so without a spy
        ' every loss is wiped.
        If GlobalBritero.YardageGained < 0 Then
            If GlobalBritero.DefPlayer < 11 Then
                If GlobalBritero.DZone(GlobalBritero.DefPlayer) <= 7 Then
                    StatsBritero.Stats.STSackResult = CStr(GlobalBritero.YardageGained)
                Else
                    GlobalBritero.YardageGained = 0
                End If
            ElseIf GlobalBritero.DefPlayer = 11 Then
                GlobalBritero.YardageGained = 0
            ElseIf GlobalBritero.DefPlayer > 11 Then
                If GlobalBritero.DZone(GlobalBritero.DefPlayer - 20) <= 7 Then
                    StatsBritero.Stats.STSackResult = CStr(GlobalBritero.YardageGained)
                Else
                    GlobalBritero.YardageGained = 0
                End If
            End If
        End If
        ' The gain is capped so the ball reaches the goal line exactly: a home offense at 85 that
        ' gains 19 is cut to 15. RushYards from the fumble codes was set before this cap and is
        ' not recomputed.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            If (GlobalBritero.YardLine + GlobalBritero.YardageGained) > 99 Then GlobalBritero.YardageGained = CShort(100 - GlobalBritero.YardLine)
        Else
            If (GlobalBritero.YardLine - GlobalBritero.YardageGained) < 1 Then GlobalBritero.YardageGained = GlobalBritero.YardLine
        End If
        ' Non-fumble results get the generic narration, and RushYards is copied from the final,
        ' capped yardage.
        If ScrambleDone <> 1 Then
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(0) & " has to run. "
            GlobalBritero.RushYards = GlobalBritero.YardageGained
            Select Case GlobalBritero.YardageGained
                Case Is > 0
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Gain of " & CStr(GlobalBritero.YardageGained) & " on the play. "
                Case 0
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " No gain on the play. "
                Case Is < 0
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Loss of " & Str(Math.Abs(GlobalBritero.YardageGained)) & ". "
            End Select
        End If
        ' Clock cost is 2, 4 or 3 depending on the tempo label, and one less when a penalty was
        ' flagged. The slow tempo here is matched on the text SlowDown.
        Select Case lblSpeedSetting.Text 'Time management
            Case "HurryUp", "HurryUp."
                If GlobalBritero.PenaltyOnPlay = "Yes" Then
                    GlobalBritero.TimeUsed = 1
                Else
                    GlobalBritero.TimeUsed = 2
                End If
            Case "SlowDown"
                If GlobalBritero.PenaltyOnPlay = "Yes" Then
                    GlobalBritero.TimeUsed = 3
                Else
                    GlobalBritero.TimeUsed = 4
                End If
            Case Else
                If GlobalBritero.PenaltyOnPlay = "Yes" Then
                    GlobalBritero.TimeUsed = 2
                Else
                    GlobalBritero.TimeUsed = 3
                End If
        End Select
    End Sub
End Class
