' DefReady runs the game clock once the defense is ready. It works out the seconds the huddle used
' and charges a timeout when the huddle value is 10. It also handles the end of a quarter (wind,
' halftime and overtime), subtracts the elapsed time and redraws the clock label. Game options
' such as play clock, quarter length, overtime rules and the two-minute stop are read from
' xmlStats each time they are needed. FindPlayer looks up a roster slot by ID and, for longer IDs,
' by position. Both work on form-level state shared with the rest of frmFBFast.
Imports System.Xml

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    Public Sub DefReady()

        ' TimeUsedTotal starts at 0, so when the Touchdown test below fails, nothing is charged
        ' and the clock label is only redrawn.
        DefenseReady = 1
        CommandButtonSituation = 6
        TimeUsedTotal = 0
        If Touchdown <> 1 And Touchdown <> 2 And Touchdown <> 4 Then
            If TimeUsedHuddle = 0 Then
                TimeUsedTotal = 0
            Else
                ' A huddle value of 10 is treated as a timeout. It charges the play clock minus 3
                ' seconds, or TimeRemaining minus 3 when less than a play clock is left. For
                ' example, a 40-second play clock with 300 seconds left charges 37.
                If TimeUsedHuddle = 10 Then
                    If TimeRemaining <= Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PLAYCLOCK").InnerText.Trim) Then
                        TimeUsedTotal = CShort(TimeRemaining - 3)
                    Else
                        TimeUsedTotal = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PLAYCLOCK").InnerText) - 3)
                    End If
                    CommandButtonSituation = 2
                    ' The timeout goes to the offense, found by comparing OffensiveTeam with the
                    ' trimmed home label text. The label is redrawn from the new count.
                    If OffensiveTeam = lblHome.Text.Trim Then
                        HTimeouts = HTimeouts - 1
                        lblHTimeouts.Text = HTimeouts.ToString
                    Else
                        VTimeouts = VTimeouts - 1
                        lblVTimeouts.Text = VTimeouts.ToString
                    End If
                    TimeUsedHuddle = 0
                Else
                    Dim temp As Short
                    ' Rnd is in [0,1), so 5*Rnd-2 lies in [-2,3) and Int floors it to -2 through
                    ' 2. A huddle value of 3 therefore charges between 28 and 32 seconds.
                    temp = Int(5 * Rnd() - 2)
                    TimeUsedTotal = CShort(TimeUsedHuddle * 10 + temp)
                    ' Record 319 at the HurryUp speed halves the charge with integer division, so
                    ' 31 becomes 15.
                    If PlayCurrentRecord = 319 And lblSpeedSetting.Text = "HurryUp" Then
                        If TimeRemaining > 0 Then TimeUsedTotal = TimeUsedTotal \ 2
                    End If
                    ' If the charge reaches or passes the end of the quarter, it is clipped to
                    ' what is left. The play-by-play is kept before the end-of-quarter text is
                    ' added.
                    If TimeRemaining - TimeUsedTotal <= 0 Then
                        TimeUsedTotal = TimeRemaining
                        PBKeeper()
                        PlayByPlay = PlayByPlay & vbCrLf & vbCrLf & "End of Quarter " & Quarter.ToString & ". "
                        Quarter = CShort(Quarter + 1)
                        ' Wind strength drifts by -1, 0 or +1 and is floored at 0. Its direction
                        ' flips because the teams change ends.
                        WindFactor = CShort(WindFactor + Int(Rnd() * 3 - 1))
                        If WindFactor < 0 Then WindFactor = 0
                        Select Case HomeTeamWind
                            Case "NONE"
                            Case "WITH"
                                HomeTeamWind = "AGAINST"
                            Case "AGAINST"
                                HomeTeamWind = "WITH"
                        End Select
                        ' The clock resets to the full quarter length. The equality test before
                        ' the subtraction below then skips subtracting, so the new quarter shows
                        ' its full time.
                        TimeRemaining = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
                        PreviousTimeRemaining = TimeRemaining
                        TimeUsed = 0
                        TimeUsedHuddle = 0
                        ' At halftime both teams get 3 timeouts and the default packages and
                        ' formations. The team that did not receive the opening kickoff gets the
                        ' ball, and wind direction is set from that team's side.
                        If Quarter = 3 Then
                            PlayByPlay = PlayByPlay & " HalfTime. "
                            VTimeouts = 3
                            HTimeouts = 3
                            OPackage = 11
                            OFormation = 14
                            DPackage = 13
                            DFormation = 12
                            If ReceivedFirstKO = lblHome.Text.Trim Then
                                OffensiveTeam = lblVisitor.Text
                                If HomeTeamWind <> "NONE" Then HomeTeamWind = "WITH"
                            Else
                                OffensiveTeam = lblHome.Text
                                If HomeTeamWind <> "NONE" Then HomeTeamWind = "AGAINST"
                            End If
                            Touchdown = 0
                            ReceivedFirstKO = "Halftime"
                            CommandButtonSituation = 100
                        End If
                        ' yError marks whether overtime may be played under the OTRULES option. It
                        ' stays False unless a case sets it. "ONE" allows overtime only in quarter
                        ' 5.
                        If Quarter > 4 Then
                            Dim yError As Boolean
                            Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/OTRULES").InnerText.Trim
                                Case "ONE"
                                    If Quarter = 5 Then
                                        yError = True
                                    Else
                                        yError = False
                                    End If
                                Case "NONE"
                                    PlayByPlay = PlayByPlay & "That's the end of the game."
                                    CommandButtonSituation = 999
                                    EndOfGameMarker = "Yes"
                                    lblTime.Text = "0:00"
                                Case "CONTINUOUS"
                                    yError = True
                                ' Under "2013", OT2013(0) is set only for the first overtime
                                ' period, quarter 5. Later periods clear it and end the game.
                                Case "2013"
                                    yError = True
                                    If Quarter = 5 Then
                                        yError = True
                                        OT2013(0) = True
                                    Else
                                        yError = False
                                        OT2013(0) = False
                                    End If
                                Case "2013CONTINUOUS"
                                    yError = True
                                    OT2013(0) = True
                                    OT2013(1) = True
                                    OT2013(2) = False
                            End Select
                            ' Scores are compared as label text. A tie when overtime is allowed
                            ' sets up overtime with 2 timeouts each and situation 101. Anything
                            ' else ends the game with situation 999.
                            If lblVTotalScore.Text = lblHTotalScore.Text And yError = True Then
                                PlayByPlay = PlayByPlay & vbCrLf & vbCrLf & "End of Regulation. Overtime. "
                                OPackage = 11
                                OFormation = 14
                                DFormation = 12
                                DPackage = 13
                                Touchdown = 0
                                VTimeouts = 2
                                HTimeouts = 2
                                CommandButtonSituation = 101
                            Else
                                PlayByPlay = PlayByPlay & vbCrLf & vbCrLf & "That's the end of the game."
                                CommandButtonSituation = 999
                                EndOfGameMarker = "Yes"
                            End If
                        End If
                    End If
                End If
            End If
            ' In quarters 2 and 4, a charge that would cross the two-minute mark is clipped so the
            ' clock stops at exactly 120. For example, 130 left with 30 charged becomes a charge
            ' of 10. This also runs when the huddle value was 0.
            If (Quarter = 2 Or Quarter = 4) And TimeRemaining > 120 And TimeRemaining - TimeUsedTotal <= 120 And xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TWOMIN").InnerText.Trim = "Y" Then
                TimeUsedTotal = CShort(TimeRemaining - 120)
                TimeUsedHuddle = 0
                CommandButtonSituation = 2
            End If
        End If
        ' The subtraction is skipped whenever TimeRemaining equals the full quarter length, which
        ' covers a quarter that was just reset above.
        If TimeRemaining <> Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim) Then
            TimeRemaining = CShort(TimeRemaining - TimeUsedTotal)
        End If
        Dim xTimeRemaining As Short
        ' Seconds are zero-padded to two digits. Str puts a leading space before positive numbers,
        ' so 125 seconds shows as " 2:05".
        xTimeRemaining = TimeRemaining Mod 60
        Dim TEMP1 As Short
        Dim TEMP2 As String
        TEMP1 = xTimeRemaining
        Select Case TEMP1
            Case Is >= 10
                TEMP2 = LTrim(Str(xTimeRemaining))
            Case Else
                TEMP2 = "0" & LTrim(Str(xTimeRemaining))
        End Select
        lblTime.Text = Str(Int(CDbl(TimeRemaining) / 60)) & ":" & TEMP2

    End Sub


    ''' <summary>
    ''' FindPlayer returns the index from 1 to 200 of the first PlayerID equal to the trimmed c, or
    ''' 0 when c is blank or nothing matches. IDs shorter than 9 characters match on ID alone.
    ''' Longer IDs must also pass the position test for pos, or 0 is returned.
    ''' </summary>
    Function FindPlayer(ByVal c As String, ByVal pos As String) As Short
        If c.Trim <> "" Then
            For Q As Short = 1 To 200
                Select Case PlayerID(Q)
                    Case c.Trim
                        If Len(PlayerID(Q).Trim) < 9 Then
                            FindPlayer = Q
                        Else

                            Select Case pos.Trim
                                ' "off" accepts RB, WR, TE or QB in any of the three position
                                ' slots. The FindPlayer = 0 checks stop later slots from being
                                ' tested once one slot matches.
                                Case "off"
                                    If PlayerPos1(Q) = "RB" Or PlayerPos1(Q) = "WR" Or PlayerPos1(Q) = "TE" Or PlayerPos1(Q) = "QB" Then FindPlayer = Q
                                    If FindPlayer = 0 And (PlayerPos2(Q) = "RB" Or PlayerPos2(Q) = "WR" Or PlayerPos2(Q) = "TE" Or PlayerPos2(Q) = "QB") Then FindPlayer = Q
                                    If FindPlayer = 0 And (PlayerPos3(Q) = "RB" Or PlayerPos3(Q) = "WR" Or PlayerPos3(Q) = "TE" Or PlayerPos3(Q) = "QB") Then FindPlayer = Q
                                Case "T", "G", "C"
                                    If PlayerPos1(Q) = "T" Or PlayerPos1(Q) = "G" Or PlayerPos1(Q) = "C" Then FindPlayer = Q
                                    If FindPlayer = 0 And (PlayerPos2(Q) = "T" Or PlayerPos2(Q) = "G" Or PlayerPos2(Q) = "C") Then FindPlayer = Q
                                    If FindPlayer = 0 And (PlayerPos3(Q) = "T" Or PlayerPos3(Q) = "G" Or PlayerPos3(Q) = "C") Then FindPlayer = Q
                                Case "RB"
                                    If PlayerPos1(Q) = "RB" Or PlayerPos2(Q) = "RB" Or PlayerPos3(Q) = "RB" Then FindPlayer = Q
                                Case "QB"
                                    If PlayerPos1(Q) = "QB" Or PlayerPos2(Q) = "QB" Or PlayerPos3(Q) = "QB" Then FindPlayer = Q
                                Case "WR"
                                    If PlayerPos1(Q) = "WR" Or PlayerPos2(Q) = "WR" Or PlayerPos3(Q) = "WR" Then FindPlayer = Q
                                Case "TE"
                                    If PlayerPos1(Q) = "TE" Or PlayerPos2(Q) = "TE" Or PlayerPos3(Q) = "TE" Then FindPlayer = Q
                                Case "DE"
                                    If PlayerPos1(Q) = "DE" Or PlayerPos2(Q) = "DE" Or PlayerPos3(Q) = "DE" Then FindPlayer = Q
                                Case "DT"
                                    If PlayerPos1(Q) = "DT" Or PlayerPos2(Q) = "DT" Or PlayerPos3(Q) = "DT" Then FindPlayer = Q
                                Case "LB"
                                    If PlayerPos1(Q) = "LB" Or PlayerPos2(Q) = "LB" Or PlayerPos3(Q) = "LB" Then FindPlayer = Q
                                Case "CB"
                                    ' CB and S also accept DB, but only in the first position
                                    ' slot.
                                    If PlayerPos1(Q) = "CB" Or PlayerPos1(Q) = "DB" Or PlayerPos2(Q) = "CB" Or PlayerPos3(Q) = "CB" Then FindPlayer = Q
                                Case "S"
                                    If PlayerPos1(Q) = "S" Or PlayerPos1(Q) = "DB" Or PlayerPos2(Q) = "S" Or PlayerPos3(Q) = "S" Then FindPlayer = Q
                            End Select
                        End If
                        ' The loop stops at the first ID match even if its position test failed,
                        ' so a later duplicate ID is never checked.
                        Exit For
                End Select
            Next
        End If
    End Function

End Class
