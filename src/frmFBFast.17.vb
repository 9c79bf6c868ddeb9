' Resolves the outcome of one pass play from the shared result code in GlobalBritero.ResultNumber.
' The code is first adjusted for receiver switches, long passes near the goal, a missing defensive
' matchup, the EndLineCatch test and any manual override. It is then dispatched into
' YardageGained, PassYards, PenaltyOnPlay, PenaltyNumber and play-by-play text, and some codes
' hand off to Injury, Fumble, Intercept, WeirdPass or Scramble. After dispatch the gain is clamped
' to the field, commentary and clock use are written, and OutOfBoundsChecker runs last. State is
' shared through GlobalBritero, StatsBritero, PlayBritero, the form's labels and PenaltyNumber, so
' the order of these steps matters.
Option Strict Off
Option Explicit On
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This reads GlobalBritero.ResultNumber and sets YardageGained, PassYards, the penalty fields,
    ''' commentary and clock use for a pass play. It then calls OutOfBoundsChecker once everything
    ''' else has been set.
    ''' </summary>
    Public Sub OutcomeS()
		' DefNameS is the bare defender name used in the sack and block commentary, while
		' lblDefenseMatch carries the name plus points.
		Dim DefNameS As String
		Dim thef, PenaltyYards As Integer

		' SeedNumber stays 0 unless a sack, fumble or interception code sets it to 1, and the
		' PassYards step near the end reads it.
		Dim SeedNumber As Short
		Dim PenFive As Integer
		Dim MatchPosition As Single


		' Randomize seeds Rnd from the system timer, so every call to Rnd(1) in this method gives
		' a fresh value on each run.
		Randomize()
		PenaltyYards = Int((5 * Rnd(1)) + 1)
		' PenFive is a whole number from 0 to 9, because Int truncates 10 times a value in [0, 1).
		' It is the random add-on in most of the yardage codes below.
		PenFive = Int(10 * Rnd(1))
        ' The home and visiting branches do the same lookups. DefPlayer below 11 indexes
        ' DefenseName directly, 11 shows "None", 20 and up subtracts 20 and adds "^2", and 12 to
        ' 19 fall to slot 10. For example, DefPlayer 23 with 4 points shows DefenseName(3)
        ' followed by "^2 4".
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ' IntendedReceiver is a string, so Val turns it into the index into OffenseName.
            GlobalBritero.IntendedRec = Trim(GlobalBritero.OffenseName(Val(GlobalBritero.IntendedReceiver)))
            GlobalBritero.BC = Trim(GlobalBritero.OffenseName(GlobalBritero.Carrier))
            Select Case GlobalBritero.DefPlayer
                Case Is < 11
                    lblDefenseMatch.Text = Trim(GlobalBritero.DefenseName(GlobalBritero.DefPlayer)) & " " & CStr(GlobalBritero.DefensePoints)
                Case 11
                    lblDefenseMatch.Text = "None"
                Case Is >= 20
                    lblDefenseMatch.Text = Trim(GlobalBritero.DefenseName(GlobalBritero.DefPlayer - 20)) & "^2 " & CStr(GlobalBritero.DefensePoints)
                Case Else
                    lblDefenseMatch.Text = Trim(GlobalBritero.DefenseName(10)) & " " & CStr(GlobalBritero.DefensePoints)
            End Select
        Else
            GlobalBritero.IntendedRec = Trim(GlobalBritero.OffenseName(Val(GlobalBritero.IntendedReceiver)))
            GlobalBritero.BC = Trim(GlobalBritero.OffenseName(GlobalBritero.Carrier))
            Select Case GlobalBritero.DefPlayer
                Case Is < 11
                    lblDefenseMatch.Text = Trim(GlobalBritero.DefenseName(GlobalBritero.DefPlayer)) & " " & CStr(GlobalBritero.DefensePoints)
                Case 11
                    lblDefenseMatch.Text = "None"
                Case Is >= 20
                    lblDefenseMatch.Text = Trim(GlobalBritero.DefenseName(GlobalBritero.DefPlayer - 20)) & "^2 " & CStr(GlobalBritero.DefensePoints)
                Case Else
                    lblDefenseMatch.Text = Trim(GlobalBritero.DefenseName(10)) & " " & CStr(GlobalBritero.DefensePoints)
            End Select
        End If
        ' The interception stat is read before the result is known, so it is fetched on every
        ' play. In XPath, PLAYER[n] selects the nth PLAYER element by 1-based position, and that
        ' node must exist because InnerText is read from the result.
        Dim InterceptValue As Integer
        InterceptValue = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/INTERCEPTION").InnerText.Trim)

        ' When the ball carrier is not the intended receiver on an S, M or L pass, and the code is
        ' not 45, commentary explains the switch. The pass length is then re-rated from OffRating.
        If (GlobalBritero.BC.Trim <> GlobalBritero.IntendedRec.Trim) And (GlobalBritero.PlayType.Trim = "S" Or GlobalBritero.PlayType.Trim = "M" Or GlobalBritero.PlayType.Trim = "L") And GlobalBritero.ResultNumber <> "45" Then
            Dim UhT As Single
            ' UhT is 0 to 3. Values 0 and 1 give "covered" (half the time), 2 gives "slips" and 3
            ' gives "falls down".
            UhT = Int(Rnd(1) * 4)
            If UhT < 2 Then
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.IntendedRec & " is covered..." & GlobalBritero.OffenseName(CShort(0)) & " spots " & GlobalBritero.BC.Trim & ". "
            ElseIf UhT = 2 Then
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.IntendedRec & " slips..." & GlobalBritero.OffenseName(CShort(0)) & " spots " & GlobalBritero.BC.Trim & ". "
            ElseIf UhT = 3 Then
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.IntendedRec & " falls down..." & GlobalBritero.OffenseName(CShort(0)) & " spots " & GlobalBritero.BC.Trim & ". "
            End If
            ' An OffRating of E, C or D replaces PlayType with L, S or M. Any other rating keeps
            ' the original type, and the new type drives the goal-line test and the sack and
            ' penalty yardage below.
            If GlobalBritero.OffRating.Trim = "E" Then GlobalBritero.PlayType = "L"
            If GlobalBritero.OffRating.Trim = "C" Then GlobalBritero.PlayType = "S"
            If GlobalBritero.OffRating.Trim = "D" Then GlobalBritero.PlayType = "M"

        End If
        ' Home gains add to YardLine and visitor gains subtract, so home drives toward 100 and
        ' visitors toward 0. A long pass from the home 80 or beyond, or from the visitor 20 or
        ' closer, is forced to code 46.
        If (GlobalBritero.PlayType.Trim = "L") And _
            (((GlobalBritero.OffensiveTeam = lblHome.Text) And (GlobalBritero.YardLine >= 80)) Or _
            ((GlobalBritero.OffensiveTeam = lblVisitor.Text) And (GlobalBritero.YardLine <= 20))) Then
            GlobalBritero.ResultNumber = "46"
        End If
        ' Record 319 forces code 46 and makes the passer the WinningPlayer. In case 46 that
        ' normally gives the "save a little time" line, unless the carrier is also the passer,
        ' because the carrier case is tested first.
        If PlayBritero.PlayCurrentRecord = 319 Then GlobalBritero.ResultNumber = "46"
        If PlayBritero.PlayCurrentRecord = 319 Then GlobalBritero.WinningPlayer = GlobalBritero.OffenseNumber(CShort(0))
        ' With no defensive matchup (DefPlayer 11), codes 62 through 68 become 46. These include
        ' every code that calls Intercept, so no interception can come out of a play without a
        ' defender.
        If GlobalBritero.DefPlayer = 11 Then
            Select Case GlobalBritero.ResultNumber
                Case "62", "63", "64", "65", "66", "67", "68"
                    GlobalBritero.ResultNumber = "46"
            End Select
        End If
        ' EndLineCatch gets PenFive and the home team name, and a False result overrides the code
        ' to 46.
        If Not TheStuff.EndLineCatch(PenFive, lblHome.Text.Trim) Then
            GlobalBritero.ResultNumber = "46"
        End If
        ' Only the listed cases assign DefNameS. The DefPlayer 20-and-up case uses the same
        ' minus-20 offset as the label above.
        Select Case GlobalBritero.DefPlayer
            Case Is < 11
                DefNameS = GlobalBritero.DefenseName(GlobalBritero.DefPlayer)
            Case 11
                DefNameS = ""
            Case Is >= 20
                DefNameS = GlobalBritero.DefenseName(GlobalBritero.DefPlayer - 20)
        End Select
        ' A non-empty override box is applied after every automatic adjustment, so its code always
        ' wins over the changes made above.
        If txtNewResultNumber.Text.Trim <> "" Then
            GlobalBritero.ResultNumber = txtNewResultNumber.Text.Trim
        End If
        ' Codes 00 to 09 gain exactly that many yards. Most higher codes are a base of ten-yard
        ' steps plus PenFive, so code 56 with PenFive 3 gains 13.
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
            ' Code 10 gains 10 when more than 10 yards are needed. Otherwise it gains ToGo on an
            ' even D10 and ToGo minus 1 on an odd one, so ToGo 7 with D10 odd gains 6.
            Case "10"
                If GlobalBritero.ToGo > 10 Then
                    GlobalBritero.YardageGained = 10
                Else
                    If ((GlobalBritero.D10 Mod 2) = 0) Then
                        GlobalBritero.YardageGained = GlobalBritero.ToGo
                    Else
                        GlobalBritero.YardageGained = GlobalBritero.ToGo - 1
                    End If
                End If
                ' Inside the opponent's 10, the gain is cut to about half the distance left plus
                ' one, capped at ToGo. Home at 95 gives Int(2.5 + 1) = 3, and a visitor at 6 gives
                ' Int(3 + 1) = 4.
                If GlobalBritero.OffensiveTeam.Trim = lblHome.Text Then
                    If GlobalBritero.YardLine > 90 Then
                        GlobalBritero.YardageGained = Int((100 - GlobalBritero.YardLine) / 2 + 1)
                        If GlobalBritero.YardageGained > GlobalBritero.ToGo Then GlobalBritero.YardageGained = GlobalBritero.ToGo
                    End If
                Else
                    If GlobalBritero.YardLine < 10 Then
                        GlobalBritero.YardageGained = Int(GlobalBritero.YardLine / 2 + 1)
                        If GlobalBritero.YardageGained > GlobalBritero.ToGo Then GlobalBritero.YardageGained = GlobalBritero.ToGo
                    End If
                End If
                ' This floor keeps code 10 a positive gain even when ToGo is 0 or less, or when
                ' the odd-D10 rule gives 0.
                If GlobalBritero.YardageGained <= 0 Then GlobalBritero.YardageGained = 1
            Case "11"
                GlobalBritero.YardageGained = 10 + PenFive
            Case "12"
                GlobalBritero.YardageGained = 10 + PenFive
                ' These penalty cases assign PlayByPlay instead of appending to it, so any earlier
                ' commentary for this play, such as the receiver switch text, is dropped.
                GlobalBritero.PlayByPlay = ControlChars.NewLine & "Penalty flags are down. "
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "12"
            Case "15"
                GlobalBritero.YardageGained = 0
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "15"
                ' Code 15 appends its message and leaves yardage at 0, unlike the flag cases
                ' around it that replace the commentary.
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "Movement up front.  The play is whistled dead." & ControlChars.NewLine
            Case "18"
                GlobalBritero.YardageGained = 0
                GlobalBritero.PlayByPlay = ControlChars.NewLine & "Penalty flags are down. "
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "18"
            Case "19"
                GlobalBritero.YardageGained = 0
                ' Codes 16 to 20 and 39 roll yardage by pass length. S has a 6 in 12 chance of 0
                ' to 9 yards, M a 4 in 12 chance of 10 to 19, and L a 2 in 12 chance of 30 to 39.
                ' Otherwise the gain stays 0, and so does any other play type.
                Select Case GlobalBritero.PlayType
                    Case "S"
                        If Int((Rnd(1) * 12) + 1) <= 6 Then GlobalBritero.YardageGained = Int(Rnd(1) * 10)
                    Case "M"
                        If Int((Rnd(1) * 12) + 1) <= 4 Then GlobalBritero.YardageGained = 10 + Int(Rnd(1) * 10)
                    Case "L"
                        If Int((Rnd(1) * 12) + 1) <= 2 Then GlobalBritero.YardageGained = 30 + Int(Rnd(1) * 10)
                End Select
                GlobalBritero.PlayByPlay = ControlChars.NewLine & "Penalty flags are down. "
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "19"
            Case "20"
                GlobalBritero.YardageGained = 0
                Select Case GlobalBritero.PlayType
                    Case "S"
                        If Int((Rnd(1) * 12) + 1) <= 6 Then GlobalBritero.YardageGained = Int(Rnd(1) * 10)
                    Case "M"
                        If Int((Rnd(1) * 12) + 1) <= 4 Then GlobalBritero.YardageGained = 10 + Int(Rnd(1) * 10)
                    Case "L"
                        If Int((Rnd(1) * 12) + 1) <= 2 Then GlobalBritero.YardageGained = 30 + Int(Rnd(1) * 10)
                End Select
                GlobalBritero.PlayByPlay = ControlChars.NewLine & "Penalty flags are down. "
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "20"
            Case "16", "17"
                GlobalBritero.YardageGained = 0
                Select Case GlobalBritero.PlayType
                    Case "S"
                        If Int((Rnd(1) * 12) + 1) <= 6 Then GlobalBritero.YardageGained = Int(Rnd(1) * 10)
                    Case "M"
                        If Int((Rnd(1) * 12) + 1) <= 4 Then GlobalBritero.YardageGained = 10 + Int(Rnd(1) * 10)
                    Case "L"
                        If Int((Rnd(1) * 12) + 1) <= 2 Then GlobalBritero.YardageGained = 30 + Int(Rnd(1) * 10)
                End Select
                GlobalBritero.PlayByPlay = ControlChars.NewLine & "Penalty flags are down."
                GlobalBritero.PenaltyOnPlay = "Yes"
                ' For 16 and 17, PenaltyNumber takes the code itself, so the two stay distinct
                ' downstream.
                PenaltyNumber = GlobalBritero.ResultNumber
            Case "21"
                GlobalBritero.YardageGained = 20 + PenFive
            ' The injury codes set yardage first and then call Injury, so Injury sees this play's
            ' gain.
            Case "22", "26"
                GlobalBritero.YardageGained = 0
                Injury()
            Case "24"
                GlobalBritero.YardageGained = 0 + PenFive
                Injury()
            Case "25"
                GlobalBritero.YardageGained = 10 + PenFive
                Injury()
            Case "27"
                GlobalBritero.YardageGained = 20 + PenFive
                Injury()
            Case "28"
                GlobalBritero.YardageGained = PenFive
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "28"
            Case "29"
                GlobalBritero.YardageGained = 10 + PenFive
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "29"
            Case "30"
                GlobalBritero.YardageGained = 0
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "30"
            Case "31"
                GlobalBritero.YardageGained = 30 + PenFive
            Case "34"
                GlobalBritero.YardageGained = 0
                ' DefNameS is empty when DefPlayer is 11, which leaves the block commentary
                ' without a name.
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Blocked by " & DefNameS & "!"
            Case "35", "37"
                GlobalBritero.YardageGained = 0 + PenFive
                GlobalBritero.PenaltyOnPlay = "Yes"
                ' PenaltyNumber copies the result code here, so 35, 36, 37 and 38 each stay
                ' distinct.
                PenaltyNumber = GlobalBritero.ResultNumber
            Case "36", "38"
                GlobalBritero.YardageGained = 10 + PenFive
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = GlobalBritero.ResultNumber
            Case "39"
                GlobalBritero.YardageGained = 0
                Select Case GlobalBritero.PlayType
                    Case "S"
                        If Int((Rnd(1) * 12) + 1) <= 6 Then GlobalBritero.YardageGained = Int(Rnd(1) * 10)
                    Case "M"
                        If Int((Rnd(1) * 12) + 1) <= 4 Then GlobalBritero.YardageGained = 10 + Int(Rnd(1) * 10)
                    Case "L"
                        If Int((Rnd(1) * 12) + 1) <= 2 Then GlobalBritero.YardageGained = 30 + Int(Rnd(1) * 10)
                End Select
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "39"
                ' The "whistled dead" line is added only when the length roll gave no yardage.
                If GlobalBritero.YardageGained = 0 Then GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "The play is whistled dead."
            Case "41"
                GlobalBritero.YardageGained = 40 + PenFive
            Case "45"
                ' Code 45 resets the carrier to slot 0 and hands the whole play to Scramble. Exit
                ' Sub then skips the clamping, commentary, clock and OutOfBoundsChecker steps
                ' below.
                GlobalBritero.Carrier = 0
                Scramble()
                Exit Sub
            Case "46"
                GlobalBritero.YardageGained = 0
                ' The carrier's number is tested before the passer's. A WinningPlayer matching the
                ' carrier gives a drop, matching the passer gives a bad throw, and anyone else
                ' falls to the bullet or spiral roll.
                Select Case GlobalBritero.WinningPlayer
                    Case GlobalBritero.OffenseNumber(GlobalBritero.Carrier)
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Dropped by " & GlobalBritero.BC.Trim & ". "
                    Case Is = GlobalBritero.OffenseNumber(CShort(0))
                        If PlayBritero.PlayCurrentRecord = 319 Then
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " That will save a little time. "
                        Else
                            ' MatchPosition is 0 to 3, so each of the four bad-throw lines comes
                            ' up about a quarter of the time.
                            MatchPosition = Int(Rnd(1) * 4)
                            Select Case MatchPosition
                                Case 0
                                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Overthrown by " & GlobalBritero.OffenseName(CShort(0)) & ". "
                                Case 1
                                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Underthrown by " & GlobalBritero.OffenseName(CShort(0)) & ". "
                                Case 2
                                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Thrown into the dirt by " & GlobalBritero.OffenseName(CShort(0)) & ". "
                                Case 3
                                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The pass by " & GlobalBritero.OffenseName(CShort(0)) & " is way over his head. "
                            End Select
                        End If
                    Case Else
                        'WAS IT A SPIRAL OR A BULLET?
                        thef = Int(100 * Rnd(1) + 1)

                        ' End-zone wording is added only near the goal line. Short passes need the
                        ' home 90 or visitor 10 or closer, while other lengths need 80 or 20.
                        ' Elsewhere, the general "Incomplete." line further down covers the zero
                        ' gain.
                        If GlobalBritero.PlayType.Trim = "S" Then
                            Select Case thef
                                Case Is <= 30 'BULLET
                                    If GlobalBritero.OffensiveTeam = lblHome.Text And GlobalBritero.YardLine >= 90 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Out of bounds in the end zone. Incomplete. "
                                    End If
                                    If GlobalBritero.OffensiveTeam = lblVisitor.Text And GlobalBritero.YardLine <= 10 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Out of bounds. Incomplete. "
                                    End If
                                Case Else 'SPIRAL
                                    If GlobalBritero.OffensiveTeam = lblHome.Text And GlobalBritero.YardLine >= 90 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Incomplete. "
                                    End If
                                    If GlobalBritero.OffensiveTeam = lblVisitor.Text And GlobalBritero.YardLine <= 10 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Incomplete. "
                                    End If
                            End Select
                        Else
                            Select Case thef
                                Case Is <= 30 'BULLET
                                    If GlobalBritero.OffensiveTeam = lblHome.Text And GlobalBritero.YardLine >= 80 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Out of the end zone.  Incomplete. "
                                    End If
                                    If GlobalBritero.OffensiveTeam = lblVisitor.Text And GlobalBritero.YardLine <= 20 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Past the end line of the end zone.  Incomplete. "
                                    End If
                                Case Else 'SPIRAL
                                    If GlobalBritero.OffensiveTeam = lblHome.Text And GlobalBritero.YardLine >= 80 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Incomplete. "
                                    End If
                                    If GlobalBritero.OffensiveTeam = lblVisitor.Text And GlobalBritero.YardLine <= 20 Then
                                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Incomplete. "
                                    End If
                            End Select
                        End If

                End Select
            Case "47"
                ' Sacks lose PenFive plus 1, 2 or 3 yards for S, M or L, so each type ranges over
                ' ten values. M with PenFive 4 loses 6. Any other play type leaves YardageGained
                ' as it was.
                Select Case GlobalBritero.PlayType.Trim
                    Case "S"
                        GlobalBritero.YardageGained = -(PenFive + 1)
                    Case "M"
                        GlobalBritero.YardageGained = -(PenFive + 2)
                    Case "L"
                        GlobalBritero.YardageGained = -(PenFive + 3)
                End Select
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Sacked by " & DefNameS & "! "
                ' The sack yardage is written to the stats record, and PassYards is zeroed, before
                ' later clamping can change YardageGained.
                StatsBritero.Stats.STSackResult = GlobalBritero.YardageGained.ToString
                GlobalBritero.PassYards = 0
                SeedNumber = 1
            Case "48"
                Select Case GlobalBritero.PlayType.Trim
                    Case "S"
                        GlobalBritero.YardageGained = -(PenFive + 1)
                    Case "M"
                        GlobalBritero.YardageGained = -(PenFive + 2)
                    Case "L"
                        GlobalBritero.YardageGained = -(PenFive + 3)
                End Select
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Sacked by " & DefNameS & "! "
                StatsBritero.Stats.STSackResult = GlobalBritero.YardageGained.ToString
                GlobalBritero.PassYards = 0
                SeedNumber = 1
                ' On code 48 the passer becomes the ball carrier, and Fumble gets the passer's
                ' fumble stat rather than the carrier's.
                GlobalBritero.BC = GlobalBritero.OffenseName(CShort(0))
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(0) & "]/FUMBLE").InnerText.Trim))
            Case "49"
                Select Case GlobalBritero.PlayType.Trim
                    Case "S"
                        GlobalBritero.YardageGained = -(PenFive + 1)
                    Case "M"
                        GlobalBritero.YardageGained = -(PenFive + 2)
                    Case "L"
                        GlobalBritero.YardageGained = -(PenFive + 3)
                End Select
                ' Code 49 names the defender through lblDefenseMatch, so the text includes the
                ' points and any "^2" mark.
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " " & GlobalBritero.OffenseName(CShort(0)) & " is brought down behind the line by " & lblDefenseMatch.Text & "!  "
                StatsBritero.Stats.STSackResult = GlobalBritero.YardageGained.ToString
                GlobalBritero.PassYards = 0
                SeedNumber = 1
                Injury()
            Case "51"
                GlobalBritero.YardageGained = 50 + PenFive
            Case "54"

                GlobalBritero.YardageGained = 0
                GlobalBritero.PassYards = 0

                ' Code 54 fumbles with no gain, using the stat of the player in the Carrier slot.
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & (GlobalBritero.OffenseNumber(GlobalBritero.Carrier)) & "]/FUMBLE").InnerText.Trim))

                SeedNumber = 1
            Case "55"

                ' Codes 55 to 59 set PassYards before Fumble, and cap it at the distance to the
                ' goal line. Home at 85 with code 57 and PenFive 3 gains 23, which passes 99, so
                ' PassYards becomes 15.
                GlobalBritero.YardageGained = 0 + PenFive
                GlobalBritero.PassYards = GlobalBritero.YardageGained

                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained > 99 Then
                        GlobalBritero.PassYards = 100 - GlobalBritero.YardLine
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained < 1 Then
                        GlobalBritero.PassYards = GlobalBritero.YardLine
                    End If
                End If
                ' Fumble is called after YardageGained and PassYards are set, so it runs with this
                ' play's figures.
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & (GlobalBritero.OffenseNumber(GlobalBritero.Carrier)) & "]/FUMBLE").InnerText.Trim))

                SeedNumber = 1
            Case "56"
                GlobalBritero.YardageGained = 10 + PenFive
                GlobalBritero.PassYards = GlobalBritero.YardageGained

                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained > 99 Then
                        GlobalBritero.PassYards = 100 - GlobalBritero.YardLine
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained < 1 Then
                        GlobalBritero.PassYards = GlobalBritero.YardLine
                    End If
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & (GlobalBritero.OffenseNumber(GlobalBritero.Carrier)) & "]/FUMBLE").InnerText.Trim))

                SeedNumber = 1
            Case "57"
                GlobalBritero.YardageGained = 20 + PenFive
                GlobalBritero.PassYards = GlobalBritero.YardageGained

                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained > 99 Then
                        GlobalBritero.PassYards = 100 - GlobalBritero.YardLine
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained < 1 Then
                        GlobalBritero.PassYards = GlobalBritero.YardLine
                    End If
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & (GlobalBritero.OffenseNumber(GlobalBritero.Carrier)) & "]/FUMBLE").InnerText.Trim))

                SeedNumber = 1
            Case "58"
                GlobalBritero.YardageGained = 30 + PenFive
                GlobalBritero.PassYards = GlobalBritero.YardageGained

                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained > 99 Then
                        GlobalBritero.PassYards = 100 - GlobalBritero.YardLine
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained < 1 Then
                        GlobalBritero.PassYards = GlobalBritero.YardLine
                    End If
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & (GlobalBritero.OffenseNumber(GlobalBritero.Carrier)) & "]/FUMBLE").InnerText.Trim))

                SeedNumber = 1
            Case "59"
                GlobalBritero.YardageGained = 40 + PenFive
                GlobalBritero.PassYards = GlobalBritero.YardageGained

                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained > 99 Then
                        GlobalBritero.PassYards = 100 - GlobalBritero.YardLine
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained < 1 Then
                        GlobalBritero.PassYards = GlobalBritero.YardLine
                    End If
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & (GlobalBritero.OffenseNumber(GlobalBritero.Carrier)) & "]/FUMBLE").InnerText.Trim))

                SeedNumber = 1
            Case "61"
                GlobalBritero.YardageGained = 60 + PenFive

            Case "62"
                ' Interception codes add a yardage figure and pass the passer's interception stat
                ' read near the top. Code 62 gives 0 down to -9.
                GlobalBritero.YardageGained = 0 - PenFive
                Intercept(InterceptValue)
                SeedNumber = 1
            Case "63"
                GlobalBritero.YardageGained = 0 + PenFive
                Intercept(InterceptValue)
                SeedNumber = 1
            Case "64"
                GlobalBritero.YardageGained = 10 + PenFive
                Intercept(InterceptValue)
                SeedNumber = 1
            Case "65"
                GlobalBritero.YardageGained = 20 + PenFive
                Intercept(InterceptValue)
                SeedNumber = 1
            Case "66"
                GlobalBritero.YardageGained = 30 + PenFive
                Intercept(InterceptValue)
                SeedNumber = 1
            Case "67"
                GlobalBritero.YardageGained = 40 + PenFive
                Intercept(InterceptValue)
                SeedNumber = 1
            Case "69"
                GlobalBritero.YardageGained = 0
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "69"
            Case "71"
                GlobalBritero.YardageGained = 70 + PenFive
            Case "81"
                GlobalBritero.YardageGained = 80 + PenFive
            Case "82"
                GlobalBritero.YardageGained = 0 - PenFive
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
            Case "88"
                ' Code 88 sets no yardage here, so the rest of the method uses whatever WeirdPass
                ' leaves in YardageGained.
                WeirdPass()
            Case "89"
                ' Code 89 gains exactly the distance to the goal line: 100 minus YardLine for
                ' home, and YardLine itself for visitors.
                If GlobalBritero.OffensiveTeam = lblHome.Text Then
                    GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine
                Else
                    GlobalBritero.YardageGained = GlobalBritero.YardLine
                End If
            Case "90"
                GlobalBritero.YardageGained = 0 + PenFive
            Case "91"
                GlobalBritero.YardageGained = 90 + PenFive
            Case "99"
                ' CShort("00") converts to 0.
                GlobalBritero.YardageGained = CShort("00")
                GlobalBritero.PenaltyOnPlay = "Yes"
                PenaltyNumber = "99"
        End Select
        ' When Touchdown is 4, any penalty is cancelled and the play becomes an incomplete code 46
        ' with no yardage. This makes the later zero-yard text say "Incomplete." and zeroes the
        ' huddle time.
        If GlobalBritero.Touchdown = 4 And GlobalBritero.PenaltyOnPlay = "Yes" Then
            GlobalBritero.PenaltyOnPlay = "No"
            PenaltyNumber = "None"
            GlobalBritero.YardageGained = 0
            GlobalBritero.ResultNumber = "46"
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Incomplete."
        End If

        ' ********* RUNNING THROUGH GETS LIMITED HERE ***************************************
        If GlobalBritero.OffensiveTeam.Trim = lblHome.Text Then
            ' The gain is clamped to the field. Home at 92 gaining 15 becomes 8, and home at 3
            ' losing 5 becomes -3. A visitor at 5 gaining 10 becomes 5, and a visitor at 97 losing
            ' 5 becomes -3.
            If GlobalBritero.YardLine + GlobalBritero.YardageGained > 99 Then
                GlobalBritero.YardageGained = 100 - GlobalBritero.YardLine
            ElseIf GlobalBritero.YardLine + GlobalBritero.YardageGained <= 0 Then
                GlobalBritero.YardageGained = -GlobalBritero.YardLine
            End If
        Else
            If GlobalBritero.YardLine - GlobalBritero.YardageGained < 1 Then
                GlobalBritero.YardageGained = GlobalBritero.YardLine
            ElseIf GlobalBritero.YardLine - GlobalBritero.YardageGained >= 100 Then
                GlobalBritero.YardageGained = -(100 - GlobalBritero.YardLine)
            End If
        End If
        ' ********* RUNNING THROUGH GETS LIMITED HERE ***************************************

        If StatsBritero.Stats.STTurnoverResult <> "F" And StatsBritero.Stats.STTurnoverResult <> "I" And GlobalBritero.Turnover <> 1 Then
            Select Case GlobalBritero.YardageGained
                Case Is > 0
                    If GlobalBritero.OffensiveTeam = lblHome.Text Then
                        ' After clamping, a home gain can at most reach 100, and a visitor gain at
                        ' most reach 0. That end point is scored, and the stated gain is the
                        ' distance that was left.
                        If GlobalBritero.YardLine + GlobalBritero.YardageGained < 100 Then
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "Gain of " & GlobalBritero.YardageGained.ToString & " on the play. "
                        Else
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "He's in for the score!  Gain of " & (100 - GlobalBritero.YardLine).ToString & " yards.  "
                        End If
                    Else
                        If GlobalBritero.YardLine - GlobalBritero.YardageGained > 0 Then
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "Gain of " & GlobalBritero.YardageGained.ToString & " on the play. "
                        Else
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "He's in for the score!  Gain of " & (GlobalBritero.YardLine).ToString & " yards.  "
                        End If
                    End If

                Case Is = 0
                    ' A zero gain reads "No gain" for the run-like, fumble and sack codes, and
                    ' "Incomplete." for every other code.
                    Select Case GlobalBritero.ResultNumber
                        Case "00", "54", "55", "90", "47", "48", "49"
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "No gain on the play. "
                        Case Else
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "Incomplete. "
                    End Select

                Case Is < 0
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & ControlChars.NewLine & "Loss of " & Math.Abs(GlobalBritero.YardageGained).ToString & ". "
            End Select
        End If

        ' This uses GlobalBritero.PenaltyYards, not the local PenaltyYards rolled at the top. With 15
        ' gained and 5 penalty yards, PassYards is 10. When the two are equal, PassYards is 0.
        If GlobalBritero.PenaltyOnPlay = "Yes" Then
            ' Select Case compares each Case value with YardageGained, so the first branch runs
            ' only when the gain equals GlobalBritero.PenaltyYards.
            Select Case GlobalBritero.YardageGained
                Case GlobalBritero.PenaltyYards
                    GlobalBritero.PassYards = 0
                Case Else
                    GlobalBritero.PassYards = GlobalBritero.YardageGained - GlobalBritero.PenaltyYards
            End Select
        Else
            ' SeedNumber is only set to 1 by the sack, fumble and interception codes. Those codes
            ' already set PassYards, so this block leaves PassYards alone for them.
            If SeedNumber <> 1 Then
                ' PassYards is capped at the distance to the goal line. Home at 95 gaining 5 or
                ' more gets PassYards 5, and a visitor at 3 gaining 3 or more gets 3.
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.YardLine + GlobalBritero.YardageGained > 99 Then
                        GlobalBritero.PassYards = 100 - GlobalBritero.YardLine
                    Else
                        GlobalBritero.PassYards = GlobalBritero.YardageGained
                    End If
                Else
                    If GlobalBritero.YardLine - GlobalBritero.YardageGained < 1 Then
                        GlobalBritero.PassYards = GlobalBritero.YardLine
                    Else
                        GlobalBritero.PassYards = GlobalBritero.YardageGained
                    End If
                End If
            End If
        End If
        ' Huddle time is 1 or 2 in hurry-up mode, and PlayClock/10 when slowing down. Otherwise it
        ' is 3 or (PlayClock - 5)/10, so a PlayClock of 40 gives 3 or 3.5.
        Select Case lblSpeedSetting.Text
            Case "HurryUp", "HurryUp."
                If Int(Rnd(1) * 2) = 1 Then GlobalBritero.TimeUsedHuddle = 1 Else GlobalBritero.TimeUsedHuddle = 2
            Case "SlowDown"
                GlobalBritero.TimeUsedHuddle = PlayClock / 10
            Case Else
                If Int(Rnd(1) * 2) = 1 Then GlobalBritero.TimeUsedHuddle = 3 Else GlobalBritero.TimeUsedHuddle = (PlayClock - 5) / 10
        End Select

        ' A penalty zeroes the huddle time, but the zero-yardage test that follows runs afterward.
        ' A no-yard code 30 penalty therefore ends with a huddle time of 1.
        If GlobalBritero.PenaltyOnPlay = "Yes" Then GlobalBritero.TimeUsedHuddle = 0
        ' Every zero-yard play uses 1 unit of TimeUsed. The listed codes keep 1 for huddle time,
        ' and all others, including incompletions, get 0.
        If GlobalBritero.YardageGained = 0 Then
            Select Case GlobalBritero.ResultNumber
                Case "00", "54", "55", "90", "47", "48", "49", "30", "16", "17"
                    GlobalBritero.TimeUsedHuddle = 1
                    GlobalBritero.TimeUsed = 1
                Case Else
                    GlobalBritero.TimeUsedHuddle = 0
                    GlobalBritero.TimeUsed = 1
            End Select
        Else
            ' TimeUsed grows with yardage: 12 gives 1, 20 gives 2 and 30 gives 3. Any negative
            ' gain falls in the first band.
            Select Case GlobalBritero.YardageGained
                Case Is < 15
                    GlobalBritero.TimeUsed = 1
                Case Is < 25
                    GlobalBritero.TimeUsed = 2
                Case Else
                    GlobalBritero.TimeUsed = 3
            End Select
        End If
        ' OutOfBoundsChecker is called only after yardage, PassYards, commentary and both time
        ' values are final, so it sees this play's complete result.
        OutOfBoundsChecker()
    End Sub
End Class
