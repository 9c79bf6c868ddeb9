Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "
#End Region    'Windows Form Designer generated code

    ''' <summary>
    ''' Computes the run outcome for the current ResultNumber. The caller must have set the offense,
    ''' carrier, defender match, field position and distance to go first, because each is read here
    ''' as is.
    ''' </summary>
    Sub OutcomeR()
        ' Reseeds the generator from the system timer so each call draws fresh values for the
        ' rolls below.
        Randomize()
        Dim RB As Integer
        RB = Int(5 * Rnd() + 1)
        Dim RD As Integer
        ' RD runs 0 through 9 and is added to a base as extra yards, so a code like "11" yields 10
        ' to 19 yards.
        RD = Int(10 * Rnd())
        Dim RNG As Short
        ' RNG runs 1 through 12. Codes 19, 20 and 39 split it into no gain (1-6), a gain equal to
        ' the roll (7-11) or a long gain of 20 plus RD (12).
        RNG = Int(Rnd() * 12 + 1)

        Dim RD4 As Short
        Dim INJ As Integer
        ' Fills the defensive-match label. The two branches differ only in how the name is trimmed
        ' and in whether the None case shows the points.
        If OffensiveTeam.Trim = lblHome.Text.Trim Then
            BC = Trim(OffenseName(Carrier))
            ' DefPlayer below 11 indexes DefenseName directly, and 11 means no defender matched.
            ' At 20 and up, 20 is subtracted and the name is marked with ^2, while 12 through 19
            ' all fall back to entry 10. For example, DefPlayer 23 shows DefenseName(3) followed
            ' by ^2.
            Select Case DefPlayer
                Case Is < 11
                    lblDefenseMatch.Text = Trim(DefenseName(DefPlayer)) & " " & DefensePoints.ToString
                Case 11
                    lblDefenseMatch.Text = "None"
                Case Is >= 20
                    lblDefenseMatch.Text = Trim(DefenseName(DefPlayer - 20)) & "^2 " & DefensePoints.ToString
                Case Else
                    lblDefenseMatch.Text = Trim(DefenseName(10)) & " " & DefensePoints.ToString
            End Select
        Else
            BC = RTrim(OffenseName(Carrier))
            Select Case DefPlayer
                Case Is < 11
                    lblDefenseMatch.Text = Trim(DefenseName(DefPlayer)) & " " & DefensePoints.ToString
                Case 11
                    lblDefenseMatch.Text = "None" & " " & DefensePoints.ToString
                Case Is >= 20
                    lblDefenseMatch.Text = Trim(DefenseName(DefPlayer - 20)) & "^2 " & DefensePoints.ToString
                Case Else
                    lblDefenseMatch.Text = Trim(DefenseName(10)) & " " & DefensePoints.ToString
            End Select
        End If

        ' Record 320 always resolves as a one-yard loss, overriding whatever code was drawn.
        If PlayCurrentRecord = 320 Then ResultNumber = "83"

        ' For an offense rated A, the loss codes 82, 85, 86 and 87 become code 84, a fixed
        ' two-yard loss.
        If ResultNumber = "82" Or ResultNumber = "85" Or ResultNumber = "86" Or ResultNumber = "87" Then
            If OffRating = "A" Then
                ResultNumber = "84"
            End If
        End If
        ' A code typed into the override box replaces everything chosen above, including the two
        ' adjustments just made.
        If txtNewResultNumber.Text.Trim <> "" Then ResultNumber = txtNewResultNumber.Text.Trim

        ' Codes with no body, and any code not listed, leave YardageGained, the penalty fields and
        ' the play-by-play text as they were before this call.
        Select Case ResultNumber

            Case "00"
                YardageGained = 0
            Case "01"
                YardageGained = 1
            Case "02"
                YardageGained = 2
            Case "03"
                YardageGained = 3
            Case "04"
                YardageGained = 4
            Case "05"
                YardageGained = 5
            Case "06"
                YardageGained = 6
            Case "07"
                YardageGained = 7
            Case "08"
                YardageGained = 8
            Case "09"
                YardageGained = 9
            Case "10"
                ' Code 10 aims at the first-down marker. On long yardage it gives ten yards;
                ' otherwise it gives the full distance or one yard short, depending on whether D10
                ' is even.
                If ToGo > 10 Then
                    YardageGained = 10
                ElseIf D10 Mod 2 = 0 Then
                    YardageGained = ToGo
                Else
                    YardageGained = ToGo - 1
                End If
                ' Near the goal line the gain is cut to about half the distance left plus one,
                ' still capped at ToGo. For example, a home offense at YardLine 95 gets Int(5 / 2
                ' + 1) = 3 yards.
                If OffensiveTeam.Trim = lblHome.Text Then
                    If YardLine > 90 Then
                        YardageGained = Int(((100 - YardLine) / 2) + 1)
                        If YardageGained > ToGo Then YardageGained = ToGo
                    End If
                Else
                    If YardLine < 10 Then
                        YardageGained = Int(YardLine / 2 + 1)
                        If YardageGained > ToGo Then YardageGained = ToGo
                    End If
                End If
                ' Keeps code 10 a gain of at least one yard, for instance when ToGo is 1 and D10
                ' is odd.
                If YardageGained <= 0 Then YardageGained = 1
            Case "11"
                YardageGained = 10 + RD
            Case "12"
                YardageGained = 10 + RD
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "12"
            Case "13"
            Case "14"
            Case "15"
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "15"
                PlayByPlay += (vbCrLf & "Movement on the line.  The play is whistled dead.")
                ' UseBeginS is cleared when the play is whistled dead, as here for movement on the
                ' line.
                UseBeginS = False
            Case "16"
            Case "17"
            Case "18"
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "18"
            Case "19"
                Select Case RNG
                    Case Is <= 6
                        YardageGained = 0
                    Case Is <= 11
                        YardageGained = RNG
                    Case 12
                        YardageGained = 20 + RD
                End Select
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "19"
            Case "20"
                Select Case RNG
                    Case Is <= 6
                        YardageGained = 0
                    Case Is <= 11
                        YardageGained = RNG
                    Case 12
                        YardageGained = 20 + RD
                End Select
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "20"
            Case "21"
                YardageGained = 20 + RD
            Case "22"
                YardageGained = 0
                ' Each injury case sets its yardage before calling Injury, so code 22 is a no-gain
                ' play with an injury.
                Injury()
            Case "23"
            Case "24"
                YardageGained = RD
                Injury()
            Case "25"
                YardageGained = 10 + RD
                Injury()
            Case "26"
            Case "27"
                YardageGained = 20 + RD
                Injury()
            Case "28"
                YardageGained = RD
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "28"
            Case "29"
                YardageGained = 10 + RD
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "29"
            Case "30"
            Case "31"
                YardageGained = 30 + RD
            Case "32"
            Case "33"
            Case "34"
            Case "35"
                YardageGained = RD
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "35"
            Case "36"
                YardageGained = 10 + RD
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "36"
            Case "37"
                YardageGained = RD
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "37"
            Case "38"
                YardageGained = 10 + RD
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "38"
            Case "39"
                Select Case RNG
                    Case Is <= 6
                        YardageGained = 0
                    Case Is <= 11
                        YardageGained = RNG
                    Case 12
                        YardageGained = 20 + RD
                End Select
                PenaltyOnPlay = "Yes"
                PenaltyNumber = "39"
                ' Only the no-gain roll of code 39 is described as whistled dead; rolls of 7 or
                ' more still gain yards.
                If YardageGained = 0 Then
                    PlayByPlay += (vbCrLf & "The play is whistled dead.")
                    UseBeginS = False
                End If
            Case "40"
            Case "41"
                YardageGained = 40 + RD
            Case "42"
            Case "43"
            Case "44"
            Case "45"
            Case "46"
            Case "47"
            Case "48"
            Case "49"
            Case "50"
            Case "51"
                YardageGained = 50 + RD
            Case "52"
            Case "53"
            Case "54"
                YardageGained = 0
                RushYards = 0
                ' Fumble codes 54 through 59 zero out or cap RushYards so the carrier is credited
                ' only up to the goal line. Each then passes the carrier's FUMBLE value from the
                ' stats XML to Fumble. RD4 = 1 marks the play so the later RushYards recompute is
                ' skipped.
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FUMBLE").InnerText.Trim))
                RD4 = 1
            Case "55"
                YardageGained = RD
                RushYards = YardageGained
                ' For a home offense at YardLine 90 gaining 15, RushYards becomes 100 - 90 = 10.
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine + YardageGained > 99 Then RushYards = 100 - YardLine
                Else
                    If YardLine - YardageGained < 1 Then RushYards = YardLine
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FUMBLE").InnerText.Trim))
                RD4 = 1
            Case "56"
                YardageGained = 10 + RD
                RushYards = YardageGained
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine + YardageGained > 99 Then RushYards = 100 - YardLine
                Else
                    If YardLine - YardageGained < 1 Then RushYards = YardLine
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FUMBLE").InnerText.Trim))
                RD4 = 1
            Case "57"
                YardageGained = 20 + RD
                RushYards = YardageGained
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine + YardageGained > 99 Then RushYards = 100 - YardLine
                Else
                    If YardLine - YardageGained < 1 Then RushYards = YardLine
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FUMBLE").InnerText.Trim))
                RD4 = 1
            Case "58"
                YardageGained = 30 + RD
                RushYards = YardageGained
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine + YardageGained > 99 Then RushYards = 100 - YardLine
                Else
                    If YardLine - YardageGained < 1 Then RushYards = YardLine
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FUMBLE").InnerText.Trim))
                RD4 = 1
            Case "59"
                YardageGained = 40 + RD
                RushYards = YardageGained
                If OffensiveTeam = lblHome.Text.Trim Then
                    If YardLine + YardageGained > 99 Then RushYards = 100 - YardLine
                Else
                    If YardLine - YardageGained < 1 Then RushYards = YardLine
                End If
                Fumble(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Carrier) & "]/FUMBLE").InnerText.Trim))
                RD4 = 1
            Case "60"
            Case "61"
                YardageGained = 60 + RD
            Case "62"
            Case "63"
            Case "64"
            Case "65"
            Case "66"
            Case "67"
            Case "68"
            Case "69"
            Case "70"
            Case "71"
                YardageGained = 70 + RD
            Case "72"
            Case "73"
            Case "74"
            Case "75"
            Case "76"
            Case "77"
            Case "78"
            Case "79"
            Case "80"
            Case "81"
                YardageGained = 80 + RD
            Case "82"
                ' Code 82 is a random loss of 0 to 9 yards.
                YardageGained = 0 - RD
            Case "83"
                YardageGained = -1
            Case "84"
                YardageGained = -2
            Case "85"
                YardageGained = -3
            Case "86"
                YardageGained = -4
            Case "87"
                YardageGained = -5
            Case "88"
                ' WeirdRun sets its own outcome. When WeirdPlayPBP holds R3 or R7, the RushYards
                ' recompute further down is skipped.
                WeirdRun()
            Case "89"
                YardageGained = 100
            Case "90"
                YardageGained = RD
            Case "91"
                YardageGained = 90 + RD
        End Select

        ' When Touchdown is 4, a penalty on the play is discarded and the play becomes a no-gain
        ' code 00.
        If Touchdown = 4 And PenaltyOnPlay = "Yes" Then
            PenaltyOnPlay = "No"
            PenaltyNumber = "None"
            YardageGained = 0
            ResultNumber = "00"
        End If


        If Turnover <> 1 Then
            If OffensiveTeam.Trim = lblHome.Text.Trim Then
                If YardLine + YardageGained > 99 Then
                    YardageGained = 100 - YardLine
                ElseIf YardLine + YardageGained <= 0 Then
                    YardageGained = -YardLine
                End If
            Else
                If YardLine - YardageGained < 1 Then
                    YardageGained = YardLine
                ElseIf YardLine - YardageGained >= 100 Then
                    YardageGained = 0 - (100 - YardLine)
                End If
            End If
            RushYards = YardageGained
        End If

        ' The play-by-play text reports the yardage after clamping.
        Select Case YardageGained
            Case Is > 0
                PlayByPlay = PlayByPlay & " Gain of " & YardageGained.ToString & " on the play. "
            Case 0
                PlayByPlay = PlayByPlay & " No gain on the play. "
            Case Is < 0
                PlayByPlay = PlayByPlay & " Loss of " & Math.Abs(YardageGained).ToString & ". "
        End Select

        ' Penalty plays keep whatever RushYards was set above. Otherwise RushYards is recomputed
        ' from the clamped gain with the goal-line cap, except after a fumble or the R3 and R7
        ' weird plays.
        If PenaltyOnPlay = "Yes" Then
        ElseIf RD4 <> 1 And WeirdPlayPBP <> "R3" And WeirdPlayPBP <> "R7" Then
            If OffensiveTeam.Trim = lblHome.Text.Trim Then
                If YardLine + YardageGained > 99 Then
                    RushYards = 100 - YardLine
                Else
                    RushYards = YardageGained
                End If
            Else
                If YardLine - YardageGained < 1 Then
                    RushYards = YardLine
                Else
                    RushYards = YardageGained
                End If
            End If
        End If

        ' Huddle time depends on the chosen tempo. Hurry-up takes 1 or 2 at random, slow-down uses
        ' a tenth of PlayClock, and the normal pace picks 3 or a tenth of PlayClock minus five.
        Select Case lblSpeedSetting.Text
            Case "HurryUp", "HurryUp."
                If Int(Rnd() * 2) = 1 Then
                    TimeUsedHuddle = 1
                Else
                    TimeUsedHuddle = 2
                End If
            Case "SlowDown"
                TimeUsedHuddle = PlayClock / 10
            Case Else
                If Int(Rnd() * 2) = 1 Then
                    TimeUsedHuddle = 3
                Else
                    TimeUsedHuddle = (PlayClock - 5) / 10
                End If
        End Select

        ' Penalty plays charge no huddle time.
        If PenaltyOnPlay = "Yes" Then TimeUsedHuddle = 0

        ' Play time grows with yardage: a gain under 15 yards, or any loss, costs 1; 15 to 24
        ' costs 2; and 25 or more costs 3.
        Select Case YardageGained
            Case Is < 15
                TimeUsed = 1
            Case Is < 25
                TimeUsed = 2
            Case Else
                TimeUsed = 3
        End Select

        ' OutOfBoundsChecker runs last, so it works from the final yardage and time values set
        ' above.
        OutOfBoundsChecker()

    End Sub

End Class
