' Works out the yardage of a return for the football simulation form, reading and writing only
' form-level state. Runback rolls its own dice, calls ThrowDice, and then turns a returner rating
' letter into YardageGained. It does this either from a per-letter table keyed on D6 or, when D6
' matches the returner's trigger number, from a long-gain code. The gain is then clamped against
' the goal lines and written to the play-by-play text and ReturnYards before Injury and
' FirstDownNet are reached. The penalty flags set early in the method decide at the end whether
' FirstDownNet runs.
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RRating picks the table row (letters A to S, compared after trimming), RLong is the
    ''' long-gain code used when D6 equals RFreq, and RFreq is that trigger number, expected to be 2
    ''' to 12. The result is left in YardageGained and ReturnYards, and YardLine is moved directly
    ''' when an RB1 roll of 12 comes up.
    ''' </summary>
    Public Sub Runback(ByVal RRating As String, ByVal RLong As String, ByVal RFreq As Integer)
        Dim xRT As Boolean 'used to determine if turnver possile on runback - ie interception
        Randomize()

        Dim RTR, RYr, RB1 As Integer
        RTR = Int(5 * Rnd() + 1)
        ' RYr is a 0 to 9 bonus added to every table value, so an entry of 40 gives 40 to 49
        ' yards; it is subtracted instead for the rows that give a loss.
        RYr = Int(10 * Rnd())

        'Chance for running back a punt or FG miss
        RB1 = Int(6 * Rnd() + 1) + Int(6 * Rnd() + 1)
        ' ThrowDice is called here, ahead of every read of D6, D10 and D20 below.
        ThrowDice()
        ' RB1 is the sum of two six-sided dice, 2 to 12. Forcing it to 2 on a fumble or
        ' interception result rules out both penalties and the xRT case for that return.
        If Stats.STTurnoverResult = "F" Or Stats.STTurnoverResult = "I" Then 'is this a fumble or interception
            RB1 = 2
        End If
        ' On a turnover that is not a punt, a 12 becomes 11, so xRT cannot fire and offsides rises
        ' from 2 to 3 chances in 36.
        If Turnover = 1 And Not PlayType = "U" Then 'is the runback after a turnover
            If RB1 = 12 Then RB1 = 11 'if a 12 is rolled reduce it on a turnover
        End If
        ' Holding comes up on a 10, which is 3 chances in 36. Both penalty cases only set flags
        ' here, and PenaltyOnPlay being Yes later stops FirstDownNet from running.
        If RB1 = 10 Then                                    'holding TYPE
            PenaltyOnPlay = "Yes"
            PenaltyNumber = "19"
            PenltyS = "Flags are thrown on the return. "
            RunbackPenalty = True
        End If
        If RB1 = 11 Then                                    'offsides TYPE
            PenaltyOnPlay = "Yes"
            PenaltyNumber = "28"
            PenltyS = "Flags are thrown on the return. "
            RunbackPenalty = True
        End If
        ' A 12 (1 in 36, and only when neither override above applied) marks the return for direct
        ' spotting at the end of the method.
        If RB1 = 12 Then
            xRT = True
        End If
        ' An out-of-range RFreq is replaced by 2, so the long return is still reachable, on a D6
        ' of 2.
        If RFreq < 2 Or RFreq > 12 Then RFreq = 2
        ' Any D6 other than RFreq reads the rating table. If RRating matches no letter, or D6 is
        ' not listed in its row, YardageGained keeps whatever value it held before the call.
        If Not D6 = RFreq Then                      'Did he fumble?
            '****Chance for a fumble run back
            Select Case RRating.Trim
                ' Worked example: rating C with D6 = 4 and RYr = 7 falls in the 40 group, giving
                ' 47 yards. Rows run from A, the longest returns, down to S, where 9 of the 11
                ' rolls give only RYr.
                Case "A"
                    Select Case D6
                        Case 2, 3 : YardageGained = 60 + RYr
                        Case 4, 12 : YardageGained = 50 + RYr
                        Case 5, 11 : YardageGained = 40 + RYr
                        Case 6, 9, 10 : YardageGained = 30 + RYr
                        Case 7, 8 : YardageGained = 20 + RYr
                    End Select
                Case "B"
                    Select Case D6
                        Case 2, 3, 4, 12 : YardageGained = 50 + RYr
                        Case 5, 11 : YardageGained = 40 + RYr
                        Case 9, 10 : YardageGained = 30 + RYr
                        Case 6, 7, 8 : YardageGained = 20 + RYr
                    End Select
                Case "C"
                    Select Case D6
                        Case 2, 3, 12 : YardageGained = 50 + RYr
                        Case 4, 11 : YardageGained = 40 + RYr
                        Case 5, 9, 10 : YardageGained = 30 + RYr
                        Case 6, 7, 8 : YardageGained = 20 + RYr
                    End Select
                Case "D"
                    Select Case D6
                        Case 2, 3, 4, 11, 12 : YardageGained = 40 + RYr
                        Case 5, 10 : YardageGained = 30 + RYr
                        Case 6, 7, 8, 9 : YardageGained = 20 + RYr
                    End Select
                Case "E"
                    Select Case D6
                        Case 2, 3, 4 : YardageGained = 40 + RYr
                        Case 5, 10, 11, 12 : YardageGained = 30 + RYr
                        Case 6, 7, 8 : YardageGained = 20 + RYr
                        Case 9 : YardageGained = 10 + RYr
                    End Select
                Case "F"
                    Select Case D6
                        Case 2, 3 : YardageGained = 40 + RYr
                        Case 4, 5, 11, 12 : YardageGained = 30 + RYr
                        Case 6, 7, 9, 10 : YardageGained = 20 + RYr
                        Case 8 : YardageGained = 10 + RYr
                    End Select
                Case "G"
                    Select Case D6
                        Case 2, 3, 4, 5, 11 : YardageGained = 30 + RYr
                        Case 6, 8, 9, 12 : YardageGained = 20 + RYr
                        Case 7, 10 : YardageGained = 10 + RYr
                    End Select
                Case "H"
                    Select Case D6
                        Case 2, 3, 4 : YardageGained = 30 + RYr
                        Case 5, 6, 8, 10, 11, 12 : YardageGained = 20 + RYr
                        Case 7, 9 : YardageGained = 10 + RYr
                    End Select
                Case "I"
                    Select Case D6
                        Case 2, 3, 4 : YardageGained = 30 + RYr
                        Case 5, 6, 9, 11, 12 : YardageGained = 20 + RYr
                        Case 7, 8 : YardageGained = 10 + RYr
                        Case 10 : YardageGained = 0 + RYr
                    End Select
                Case "J"
                    Select Case D6
                        Case 2, 3 : YardageGained = 30 + RYr
                        Case 4, 5, 6, 10, 12 : YardageGained = 20 + RYr
                        Case 7, 8, 11 : YardageGained = 10 + RYr
                        Case 9 : YardageGained = 0 + RYr
                    End Select
                Case "K"
                    Select Case D6
                        Case 2, 3, 4, 5, 6 : YardageGained = 20 + RYr
                        Case 7, 9, 10, 11, 12 : YardageGained = 10 + RYr
                        Case 8 : YardageGained = 0 + RYr
                    End Select
                Case "L"
                    Select Case D6
                        Case 2, 3, 4, 5 : YardageGained = 20 + RYr
                        Case 6, 8, 9, 10, 11 : YardageGained = 10 + RYr
                        Case 7, 12 : YardageGained = 0 + RYr
                    End Select
                Case "M"
                    Select Case D6
                        Case 2, 3, 4, 5 : YardageGained = 20 + RYr
                        Case 6, 9, 10 : YardageGained = 10 + RYr
                        Case 7, 8, 11, 12 : YardageGained = 0 + RYr
                    End Select
                Case "N"
                    Select Case D6
                        Case 2, 3, 4 : YardageGained = 20 + RYr
                        Case 5, 6, 9 : YardageGained = 10 + RYr
                        Case 7, 8, 10, 11 : YardageGained = 0 + RYr
                        ' From N onward each row has one roll that turns RYr into a loss of 0 to 9
                        ' yards.
                        Case 12 : YardageGained = 0 - RYr
                    End Select
                Case "O"
                    Select Case D6
                        Case 2, 3, 4 : YardageGained = 20 + RYr
                        Case 5, 6 : YardageGained = 10 + RYr
                        Case 7, 8, 9, 10, 12 : YardageGained = 0 + RYr
                        Case 11 : YardageGained = 0 - RYr
                    End Select
                Case "P"
                    Select Case D6
                        Case 2, 3, 4 : YardageGained = 20 + RYr
                        Case 5 : YardageGained = 10 + RYr
                        Case 6, 7, 8, 9, 11, 12 : YardageGained = 0 + RYr
                        Case 10 : YardageGained = 0 - RYr
                    End Select
                Case "Q"
                    Select Case D6
                        Case 2, 3 : YardageGained = 20 + RYr
                        Case 6 : YardageGained = 10 + RYr
                        Case 4, 5, 7, 8, 10, 11, 12 : YardageGained = 0 + RYr
                        Case 9 : YardageGained = 0 - RYr
                    End Select
                Case "R"
                    Select Case D6
                        Case 2, 3, 4 : YardageGained = 10 + RYr
                        Case 5, 6, 7, 9, 10, 11, 12 : YardageGained = 0 + RYr
                        Case 8 : YardageGained = 0 - RYr
                    End Select
                Case "S"
                    Select Case D6
                        Case 2, 3, 4, 5, 6, 8, 9, 10, 11 : YardageGained = 0 + RYr
                        Case 7, 12 : YardageGained = 0 - RYr
                    End Select
            End Select
            'Yardage gained results when fumble is turnover jump here
            If YardageGained < 0 Then
                'Make sure the yards gained dont drive the offense negative.
                ' eg. Yamageined = -10, the team is on its own 5, -10 = -5.
                If OffensiveTeam = lblHome.Text.Trim And YardLine < 10 Then
                    ' A loss is wiped out when the home returner is below the 10 or the visitor is
                    ' above the 90. Only PenaltyOnPlay and PenaltyNumber are cleared with it,
                    ' while RunbackPenalty and PenltyS keep what the RB1 check set.
                    YardageGained = 0
                    PenaltyOnPlay = "No"
                    PenaltyNumber = "None"
                End If
                If OffensiveTeam = lblVisitor.Text.Trim And YardLine > 90 Then
                    YardageGained = 0
                    PenaltyOnPlay = "No"
                    PenaltyNumber = "None"
                End If
            End If

            'Make sure the yards gained on a kick fumble return is at least ten
            If PlayType = "K" And YardageGained < 10 Then
                ' On a kick return (PlayType K) near the returner's own goal, a gain under 10 gets
                ' 10 added, so 3 becomes 13. Elsewhere on the field the low value is left alone.
                If OffensiveTeam = lblHome.Text.Trim And YardLine < 10 Then
                    YardageGained = YardageGained + 10
                ElseIf OffensiveTeam = lblVisitor.Text.Trim And YardLine > 90 Then
                    YardageGained = YardageGained + 10
                End If
            End If

        Else 'end of fumble yardage gained calcs

            ' Val reads only leading digits, so codes 41 and above announce a break away, while TD
            ' gives 0 and does not.
            If Val(RLong) > 31 Then
                PlayByPlay = PlayByPlay & vbCrLf & "Break away by " & BC.Trim & "!" & vbCrLf
            End If

            Dim RunbackLong As String
            RunbackLong = RLong
            ' The tens digit of each code sets the base gain, with RYr added. Codes not listed
            ' default to 30 plus RYr.
            Select Case RunbackLong
                Case "90"   'Road Block Return incomplete
                    YardageGained = 0 + RYr
                Case "11"
                    YardageGained = 10 + RYr
                Case "21"
                    YardageGained = 20 + RYr
                Case "31"
                    YardageGained = 30 + RYr
                Case "41"
                    YardageGained = 40 + RYr
                Case "51"
                    YardageGained = 50 + RYr
                Case "61"
                    YardageGained = 60 + RYr
                Case "71"
                    YardageGained = 70 + RYr
                Case "81"
                    YardageGained = 80 + RYr
                Case "89", "TD", "td"   ' touchdown or TD from 19 yard line.
                    ' A touchdown sets the gain to the exact distance to the goal. The home
                    ' returner runs toward 100, so from the 35 that is 65; the visitor runs toward
                    ' 0, so the gain is YardLine itself.
                    If OffensiveTeam = lblHome.Text Then
                        YardageGained = 100 - YardLine
                    Else
                        YardageGained = YardLine
                    End If
                Case "90"
                    YardageGained = 0 + RYr
                Case "91"
                    YardageGained = 90 + RYr
                Case Else
                    YardageGained = 30 + RYr
            End Select
        End If

        'Check for negative yards from YRR
        If YardageGained < 0 Then
            'Make sure the yards gained dont drive the offense negative.
            ' eg. Yamageined = -10, the team is on its own 5, -10 = -5.
            If OffensiveTeam = lblHome.Text.Trim Then           'Returning team is Home Team, thus is going toward 100.
                ' Home losses are zeroed if they would put the ball at or behind 0, for example
                ' YardLine 4 with -6 gives -2.
                If CShort(YardLine + YardageGained) <= 0 Then YardageGained = 0
            Else
                ' Visitor mirror: YardLine 95 with a gain of -7 gives 102, which is at or past
                ' 100, so the loss is zeroed.
                If CShort(YardLine - YardageGained) >= 100 Then YardageGained = 0
            End If
        End If

        ' Every return is charged one TimeUsed unit.
        TimeUsed = 1
        'No Gain Prevents A Return For No Gain
        If DFormation = 12 Then
            ' Int(Rnd() * 10 + 7) gives 7 to 16, so against defensive formation 12 any gain of 10
            ' or less, losses included, is replaced by a short random return.
            If YardageGained <= 10 Then YardageGained = Int(Rnd() * 10 + 7)
        End If

        If OffensiveTeam = lblHome.Text.Trim Then               'Returning team is Home Team, thus is going toward 100 
            ' The announced distance stops at the goal line, for example 18 from the 82.
            ' YardageGained itself is cut to that distance only for punts and turnovers, and other
            ' play types keep the longer value.
            If YardLine + YardageGained >= 100 Then
                PlayByPlay = PlayByPlay & vbCrLf & "Return of " & Str(100 - YardLine) & " by " & BC.Trim & ". " & vbCrLf
                If PlayType = "U" Or Turnover = 1 Then YardageGained = 100 - YardLine
            Else
                PlayByPlay = PlayByPlay & vbCrLf & "Return of " & YardageGained.ToString & " by " & BC.Trim & ". " & vbCrLf
            End If
        Else
            ' Mirror for the visitor, who counts toward 0: a return that would end below 1 is
            ' announced as YardLine yards.
            If YardLine - YardageGained < 1 Then
                PlayByPlay = PlayByPlay & vbCrLf & "Return of " & YardLine.ToString & " by " & BC.Trim & ". " & vbCrLf
                If PlayType = "U" Or Turnover = 1 Then YardageGained = YardLine
            Else
                PlayByPlay = PlayByPlay & vbCrLf & "Return of " & YardageGained.ToString & " by " & BC.Trim & ". " & vbCrLf
            End If
        End If

        ' ReturnYards takes the final gain after all clamps. For punts it is also kept as text in
        ' PTReturnResult.
        ReturnYards = YardageGained

        If PlayType = "U" Then PTReturnResult = ReturnYards.ToString

        ' In the RB1 = 12 case the gain is applied straight to YardLine in the returner's
        ' direction and YardageGained is then zeroed, so FirstDownNet below sees no further gain.
        ' ReturnYards and the play-by-play still show the full return.
        If xRT Then
            If OffensiveTeam = lblHome.Text Then YardLine = YardLine + YardageGained Else YardLine = YardLine - YardageGained
            YardageGained = 0
        End If

        ' Injury runs only when D10 and D20 match.
        If D10 = D20 Then Injury()

        ' FirstDownNet is skipped whenever PenaltyOnPlay is Yes, as set by a 10 or 11 roll and not
        ' cleared by the loss clamp.
        If Not PenaltyOnPlay = "Yes" Then FirstDownNet()

    End Sub

End Class
