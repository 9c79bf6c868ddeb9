' Resolves a field goal or extra-point try, working only through form-level state that it shares
' with the rest of the play engine. It takes the kicker from offense slot 10 and derives the kick
' distance from YardLine and the GOALPOSTS option. It then shifts the ball spot by the wind and
' maps that spot to a WinningColumn before calling Columchk. ResultNumber then picks a block, an
' upright hit, a make or a miss. A missed or blocked field goal hands the ball over and resets
' downs, while a make adds 3 points, or 1 on an extra point (Touchdown 4), to the offensive team's
' quarter label.
Option Explicit On 
Option Strict Off
Imports System.Xml

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects Touchdown to be 0 for a regular try or 4 for an extra point, and YardLine on a 0 to
    ''' 100 scale, with home driving toward 100 and the visitor toward 0. Those two values decide
    ''' every result code recorded below.
    ''' </summary>
    Public Sub OutcomeF()
        'Resolves a field goal or extra point attempt

        Dim FGDistance As Integer
        Dim CountMC As Integer

        Dim KToss As Integer
        Dim KickSpot As Integer
        Dim KickRoll As Integer
        Dim CountW As Integer
        Dim KLeng As String
        ' Stays 0 unless the weather option is on and Weather(3) is 1.
        Dim WindPower As Short

        '  FGDistance - the length of the FG attempt in yards,
        '               sent to statsmak...
        'XX - blocked extra point
        'XG - good extra point
        'XN - missed extra point
        'FX - blocked field goal (turnover)
        'FG - good FG (gives the offensive team 3 points)
        'FN - missed field goal (turnover)
        'STFGResult - holds the FG result for use with the statsmak recording
        '             unit...
        'STFGDistance - holds the distance of the kick for use with the recording
        '               unit...

        'Obtain kick distance...
        Randomize()
        ' KToss runs from 1 to 10. After a block it splits the play into out of bounds (1-4),
        ' recovered by the kicking side (5-7) or caught by the defense (8-10). After an upright
        ' hit it splits into good (1-5) or no good (6-10).
        KToss = Int(Rnd(1) * 10 + 1)
        ' KickSpot runs from 0 to 10 and serves both as a yard count and as an index into the
        ' OffenseName, OffenseNumber and DefenseName arrays.
        KickSpot = Int(Rnd(1) * 11)
        For CountMC = 0 To 10
            If DZone(CountMC) < 15 Then CountW = CountW + 1
        Next CountMC

        'Roll dice for field goal
        ThrowDice()
        ' Offense slot 10 is taken as the kicker, and Kicker keeps that player number for the XML
        ' lookups below.
        WinningPlayer = OffenseNumber(10)
        Kicker = WinningPlayer

        Dim FGLng As Integer
        Dim Kckr As String

        ' PLAYER[n] is an XPath position, so Kicker is the player's place in PLAYERDATA. Val of an
        ' empty FGLNG gives 0, which is replaced by a default just below.
        FGLng = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Kicker & "]/FGLNG").InnerText.Trim)
        Kckr = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Kicker & "]/LAST_NAME").InnerText.Trim

        ' The home side drives toward 100, so its distance is measured from there. Back-line posts
        ' add 17 yards and goal-line posts add 7. For example, home at YardLine 70 with back-line
        ' posts kicks 100 - 70 + 17 = 47 yards.
        If OffensiveTeam = lblHome.Text Then
            If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/GOALPOSTS").InnerText.Trim = "BACKLINE" Then 'Use the back line
                ' A zero FGLNG defaults to 20 with back-line posts and 10 with goal-line posts.
                ' FGLng later sets the outer edge of column D.
                If FGLng = 0 Then FGLng = 20
                FGDistance = 100 - YardLine + 17
            Else  'Use the goal line
                If FGLng = 0 Then FGLng = 10
                FGDistance = 100 - YardLine + 7
            End If

            ' Only a regular try announces the distance. On an extra point, PlayByPlay is left as
            ' it is and the outcome text is appended to it. Str puts a leading space before a
            ' positive number.
            If Touchdown = 0 Then 'Regular Play
                PlayByPlay = "This will be a " & Str(FGDistance) & " yard kick by " & Kckr & ". "
            End If


        Else 'Visitor is doing the Kicking
            If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/GOALPOSTS").InnerText.Trim = "BACKLINE" Then 'Use the back line
                If FGLng = 0 Then FGLng = 20
                ' Mirror of the home case: a visitor at YardLine 30 with back-line posts kicks 30
                ' + 17 = 47 yards.
                FGDistance = YardLine + 17 'Use the back line
            Else 'Use the goal line

                If FGLng = 0 Then FGLng = 10
                FGDistance = YardLine + 7
            End If

            If Touchdown = 0 Then 'Regular play
                PlayByPlay = "This will be a " & Str(FGDistance) & " yard kick by " & Kckr & ". "
            End If
        End If

        ' The distance is stored before the outcome is known, so it is set on every path,
        ' including blocks and misses.
        StatsBritero.Stats.STFGDistance = FGDistance


        ' The wind sign depends only on HomeTeamWind and works the same way in both branches: WITH
        ' adds WindFactor to the spot and AGAINST subtracts it.
        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
            If OffensiveTeam = lblHome.Text.Trim Then
                'Check Weather Condition
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then
                    WindPower = WindFactor
                End If
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then
                    WindPower = -WindFactor
                End If
            Else
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then
                    WindPower = -WindFactor
                End If
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then
                    WindPower = WindFactor
                End If
            End If
        End If
        Dim Spot As Short

        ' Columns run from A to D. For home, a Spot above 87 gives A, above 77 gives B, above 67
        ' gives C, and down to 100 - FGLng gives D. For example, YardLine 80 with WindPower -5
        ' gives Spot 75, which is column C. With FGLng 45, Spot 55 still reaches D, but Spot 50
        ' matches no branch and WinningColumn is not assigned here.
        If OffensiveTeam = lblHome.Text.Trim Then
            Spot = CShort(YardLine + WindPower)
            If Spot > 87 Then
                WinningColumn = "A"
            ElseIf Spot > 77 Then
                WinningColumn = "B"
            ElseIf Spot > 67 Then
                WinningColumn = "C"
            ElseIf Spot >= (100 - FGLng) Then
                WinningColumn = "D"
            End If
        Else
            ' The visitor thresholds mirror the home ones: below 13 gives A, below 23 gives B,
            ' below 33 gives C, and up to FGLng gives D. For example, YardLine 20 with WindPower 5
            ' gives Spot 25, which is column C.
            Spot = CShort(YardLine + WindPower)
            If Spot < 13 Then
                WinningColumn = "A"
            ElseIf Spot < 23 Then
                WinningColumn = "B"
            ElseIf Spot < 33 Then
                WinningColumn = "C"
            ElseIf Spot <= (FGLng) Then
                WinningColumn = "D"
            End If
        End If

        ' Columchk runs once WinningColumn is chosen. The Select on ResultNumber below then
        ' decides the outcome, unless the non-kicker branch just after replaces ResultNumber.
        Columchk()

        ' When neither POS1 nor SECONDARYPOSITION is K, a separate table overrides ResultNumber.
        ' It rolls 1 to 10 and adds 0, 2, 4 or 6 for kicks of up to 20, up to 30, up to 40 and
        ' beyond.
        If xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Kicker & "]/POS1").InnerText.Trim <> "K" And xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Kicker & "]/SECONDARYPOSITION").InnerText.Trim <> "K" Then
            KickRoll = Int(Rnd(1) * 10 + 1)
            Select Case FGDistance
                Case Is <= 20
                    KickRoll = KickRoll
                Case Is <= 30
                    KickRoll = KickRoll + 2
                Case Is <= 40
                    KickRoll = KickRoll + 4
                Case Else
                    KickRoll = KickRoll + 6
            End Select

            ' Totals up to 6 map to "50" (good), 7 to "40" (upright), 8 to "34" (blocked), and 9
            ' to 16 to "60", which the Select below treats as no good. For example, a 35-yard kick
            ' with a roll of 3 totals 7, an upright hit. A kick over 40 yards is never good
            ' outright here, since its lowest total is 7.
            Select Case KickRoll
                Case Is <= 6
                    ResultNumber = "50" '50 yd.
                Case 7
                    ResultNumber = "40" '40 yd.
                Case 8
                    ResultNumber = "34" '34 yd.
                Case Else
                    ResultNumber = "60" '60 yd.
            End Select
        End If

        ' Each result code either leaves through an Exit Sub (blocks and misses) or falls through
        ' to the scoring block below on a make.
        Select Case ResultNumber
            Case "34" 'blocked kick
                PlayByPlay &= "The kick is blocked! "
                ' A blocked extra point records only XX and leaves possession, downs and clock
                ' untouched before the Exit Sub.
                If Touchdown = 4 Then 'Miss the extra point
                    StatsBritero.Stats.STFGResult = "XX"
                Else 'Miss the field goal
                    StatsBritero.Stats.STFGResult = "FX"
                    Select Case KToss
                        ' YardLine is set before possession switches, so these tests still name
                        ' the kicking side. Because KickSpot is at most 10, the ball always ends
                        ' at 20 or 80. With KickSpot 7, a visitor offense gets 7, raised to 20,
                        ' and a home offense gets 100 - 7 = 93, capped to 80.
                        Case Is < 5 'Kick rolls out of bounds...
                            PlayByPlay &= " The ball rolls out of bounds at the " & Str(KickSpot) & " and will be spotted at the 20. "
                            YardLine = CShort(KickSpot)

                            If OffensiveTeam = lblVisitor.Text Then
                                If YardLine < 20 Then YardLine = 20
                            Else
                                YardLine = CShort(100 - KickSpot)
                                If YardLine > 80 Then YardLine = 80
                            End If
                        ' The kicking side falls on the ball. A visitor at YardLine 25 with
                        ' KickSpot 4 gives 25 - 4 + 10 = 31. Home at 75 with KickSpot 4 gives 75 +
                        ' 4 + 10 = 89, which is capped to 80.
                        Case Is < 8 'Kick rolls around.
                            If OffensiveTeam = lblVisitor.Text Then
                                PlayByPlay &= " The ball bounces backward and is recovered by " & OffenseName(KickSpot) & ". "
                            Else
                                PlayByPlay &= " The ball bounces around and is fallen on by " & OffenseName(KickSpot) & ". "
                            End If

                            If OffensiveTeam = lblVisitor.Text Then
                                YardLine = CShort(YardLine - KickSpot + 10)
                            Else
                                YardLine = CShort(YardLine + KickSpot + 10)
                            End If

                            ' Returner is the offense player at index KickSpot, the same slot
                            ' named in the text above.
                            Returner = OffenseNumber(KickSpot)

                            If OffensiveTeam = lblVisitor.Text Then
                                If YardLine < 20 Then
                                    YardLine = 20
                                End If
                            Else
                                If YardLine > 80 Then
                                    YardLine = 80
                                End If
                            End If

                            '&&&&&&&&&&&&&&&&&&&&&&&&&&&&& INTERCEPTION &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
                        Case Else 'Caught by the defense and run back
                            ' Touchdown is cleared first, so if it is still 0 after Runback, the
                            ' shared turnover code below takes its regular-play branch. The
                            ' catcher's RETLETTER, LONGFREQ and RETLONG come from the XML and go
                            ' to Runback. FreqVal takes the LONGFREQ text through an implicit
                            ' conversion, which Option Strict Off allows.
                            Touchdown = 0

                            BC = DefenseName(KickSpot).Trim
                            PlayByPlay &= " The ball is plucked out of mid-air by " & BC.Trim & " at the line of scrimmage! "


                            ' DefPlayer and Returner both come from defensive slot KickSpot, so
                            ' the XML lookups and Runback refer to the same player.
                            DefPlayer = KickSpot

                            Dim RetVal As String
                            Dim FreqVal As Integer

                            RetVal = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RETLETTER").InnerText.Trim
                            FreqVal = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/LONGFREQ").InnerText.Trim
                            KLeng = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RETLONG").InnerText.Trim

                            Returner = DefenseNumber(KickSpot)
                            Runback(RetVal, KLeng, FreqVal)

                    End Select

                    ' All three block outcomes reach this point. Possession flips by comparing
                    ' OffensiveTeam to the label texts, and StartingPlatoons is called only after
                    ' the flip.
                    If OffensiveTeam = lblHome.Text Then 'Switch sides if you missed the extra point
                        OffensiveTeam = lblVisitor.Text
                    Else
                        OffensiveTeam = lblHome.Text
                    End If

                    StartingPlatoons()

                    Down = 1
                    ToGo = 10

                    ' Turnover 1 with Touchdown 5 marks a change of possession on a regular play
                    ' and charges one time unit. A non-zero Touchdown here charges no time.
                    Turnover = 1
                    If Touchdown = 0 Then
                        Touchdown = 5
                        TimeUsed = 1
                        TimeUsedHuddle = 0
                    Else 'Don't subtract time from the clock since you are already in the TO situation..
                        TimeUsed = 0
                        TimeUsedHuddle = 0
                    End If

                    ' CommandButtonSituation is set to 1 on every change of possession in this
                    ' method.
                    CommandButtonSituation = 1

                End If
                Exit Sub

            ' An upright hit goes through on KToss 1 to 5 and falls to the scoring block. On 6 to
            ' 10 it bounces away.
            Case "40" 'go for at least 40 yards...somewheres between 40 and 60
                If KToss < 6 Then
                    'Kick is good...
                    PlayByPlay &= "The ball is on its way.  It hits the upright...it bounces through!  "


                    If Touchdown = 4 Then 'XG
                        StatsBritero.Stats.STFGResult = "XG"
                    Else 'FGm
                        StatsBritero.Stats.STFGResult = "FG"
                    End If

                Else 'No good...
                    PlayByPlay &= "The ball is on its way.  It hits the upright...it bounces away.  No good!  "

                    ' A missed extra point stops here with no change to possession or clock, and
                    ' XN is its only record.
                    If Touchdown = 4 Then 'XN
                        StatsBritero.Stats.STFGResult = "XN"
                        Exit Sub
                    Else 'FGN
                        StatsBritero.Stats.STFGResult = "FN"
                    End If

                    If OffensiveTeam = lblHome.Text Then 'Switch sides if you missed the extra point
                        OffensiveTeam = lblVisitor.Text
                    Else
                        OffensiveTeam = lblHome.Text
                    End If

                    StartingPlatoons()

                    Down = 1
                    ToGo = 10

                    Turnover = 1
                    If Touchdown = 0 Then
                        Touchdown = 5
                        TimeUsed = 1
                        TimeUsedHuddle = 0
                    Else 'Don't subtract time from the clock since you are already in the TO situation..
                        TimeUsed = 0
                        TimeUsedHuddle = 0
                    End If

                    ' OffensiveTeam has already switched, so these tests name the receiving team.
                    ' KICK moves the ball 7 yards back to the kick spot, so a home kick from 75
                    ' leaves the visitor at 68. LOS, or any unlisted value, leaves YardLine as it
                    ' is. "20" sets 80 for the visitor and 20 for home.
                    If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/AFTERFG").InnerText.Trim = "KICK" Then 'Kick the ball after a missed FG
                        If OffensiveTeam = lblVisitor.Text Then 'Kick Off
                            YardLine = CShort(YardLine - 7)
                        Else
                            YardLine = CShort(YardLine + 7)
                        End If
                    Else
                        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/AFTERFG").InnerText.Trim = "LOS" Then
                        Else
                            If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/AFTERFG").InnerText.Trim = "20" Then 'Set at the 20
                                If OffensiveTeam = lblVisitor.Text Then
                                    YardLine = 80
                                End If

                                If OffensiveTeam = lblHome.Text Then
                                    YardLine = 20
                                End If
                            End If
                        End If
                    End If

                    ' The receiving team is never placed inside its own 20: home is raised to 20
                    ' and the visitor lowered to 80. For example, a visitor kick from 12 under
                    ' KICK gives home 19, which is raised to 20.
                    If OffensiveTeam = lblHome.Text Then
                        If YardLine < 20 Then YardLine = 20
                    Else
                        If YardLine > 80 Then YardLine = 80
                    End If

                    CommandButtonSituation = 1
                    Exit Sub
                End If

            ' A clean make is recorded as XG or FG according to Touchdown and then scored below.
            Case "50" '50 yds.
                PlayByPlay &= "The kick is up and through!  "

                If Touchdown = 4 Then 'XG
                    StatsBritero.Stats.STFGResult = "XG"
                Else 'FGm
                    StatsBritero.Stats.STFGResult = "FG"
                End If

            ' Same make as "50", with line breaks in the commentary.
            Case "80" '80 yds.
                If Touchdown = 4 Then 'XG
                    PlayByPlay &= vbCrLf & "The kick is up and..." & vbCrLf & "through!  "
                    StatsBritero.Stats.STFGResult = "XG"
                Else 'FG
                    PlayByPlay &= vbCrLf & "The kick is up and..." & vbCrLf & "through!  "
                    StatsBritero.Stats.STFGResult = "FG"
                End If

            ' Catches "60" and any other code as a miss. For an extra point, TimeUsed is set to 0
            ' and the Exit Sub ends the method.
            Case Else 'No good...
                PlayByPlay &= "The kick is up and...no good!  "
                If Touchdown = 4 Then 'XN
                    StatsBritero.Stats.STFGResult = "XN"
                    TimeUsed = 0
                Else 'FGN
                    ' A missed field goal repeats the upright-miss handoff, the AFTERFG placement
                    ' and the 20-yard floor. It also copies PlayByPlay to lblResult before
                    ' leaving.
                    StatsBritero.Stats.STFGResult = "FN"

                    If OffensiveTeam = lblHome.Text Then 'Switch sides if you missed the extra point
                        OffensiveTeam = lblVisitor.Text
                    Else
                        OffensiveTeam = lblHome.Text
                    End If

                    StartingPlatoons()

                    Down = 1
                    ToGo = 10

                    Turnover = 1
                    If Touchdown = 0 Then
                        Touchdown = 5
                        TimeUsed = 1
                        TimeUsedHuddle = 0
                    Else 'Don't subtract time from the clock since you are already in the TO situation..
                        TimeUsed = 0
                        TimeUsedHuddle = 0
                    End If

                    If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/AFTERFG").InnerText.Trim = "KICK" Then 'Kick the ball after a missed FG
                        If OffensiveTeam = lblVisitor.Text Then 'Kick Off
                            YardLine = CShort(YardLine - 7)
                        Else
                            YardLine = CShort(YardLine + 7)
                        End If
                    Else
                        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/AFTERFG").InnerText.Trim = "LOS" Then
                        Else
                            If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/AFTERFG").InnerText.Trim = "20" Then 'Set at the 20
                                If OffensiveTeam = lblVisitor.Text Then
                                    YardLine = 80
                                End If

                                If OffensiveTeam = lblHome.Text Then
                                    YardLine = 20
                                End If
                            End If
                        End If
                    End If

                    If OffensiveTeam = lblHome.Text Then
                        If YardLine < 20 Then YardLine = 20
                    Else
                        If YardLine > 80 Then YardLine = 80
                    End If

                    CommandButtonSituation = 1
                    lblResult.Text = PlayByPlay
                End If
                Exit Sub
        End Select

        ' Only a make gets here. A regular try scores 3, charges one time unit and sets Touchdown
        ' to 3. An extra point scores 1 and leaves Touchdown and TimeUsed as they are.
        If Touchdown = 0 Then  ' Regular Play
            'Mark the play clock...
            TimeUsed = 1
            Touchdown = 3

            Select Case OffensiveTeam
                Case lblHome.Text.Trim
                    ' Scores are held as text per quarter and read with Val. Quarter 5 and every
                    ' later one add into the fifth label.
                    Select Case Quarter
                        Case 1
                            lblHQ1Score.Text = Val(lblHQ1Score.Text) + 3
                        Case 2
                            lblHQ2Score.Text = Val(lblHQ2Score.Text) + 3
                        Case 3
                            lblHQ3Score.Text = Val(lblHQ3Score.Text) + 3
                        Case 4
                            lblHQ4Score.Text = Val(lblHQ4Score.Text) + 3
                        Case Is >= 5
                            lblHQ5Score.Text = Val(lblHQ5Score.Text) + 3
                    End Select

                    ' The test is above 49, so 50 yards and up. For home, the long-kick remark
                    ' replaces the score line. The visitor branch below appends the score line in
                    ' every case, listing the visitor first.
                    If FGDistance > 49 Then 'Wow the kick was over 50 yards!
                        PlayByPlay = PlayByPlay & " Wow!  A " & FGDistance.ToString & " yard kick by " & Kckr & "!  "
                    Else
                        PlayByPlay = PlayByPlay & " That makes the score " & lblVisitor.Text & " " & Str(Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)) & ", " & lblHome.Text & " " & Str(Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)) & ". "
                    End If

                Case Else
                    Select Case Quarter
                        Case 1
                            lblVQ1Score.Text = Val(lblVQ1Score.Text) + 3
                        Case 2
                            lblVQ2Score.Text = Val(lblVQ2Score.Text) + 3
                        Case 3
                            lblVQ3Score.Text = Val(lblVQ3Score.Text) + 3
                        Case 4
                            lblVQ4Score.Text = Val(lblVQ4Score.Text) + 3
                        Case Is >= 5
                            lblVQ5Score.Text = Val(lblVQ5Score.Text) + 3
                    End Select

                    If FGDistance > 49 Then 'Wow the kick was over 50 yards!
                        PlayByPlay = PlayByPlay & " Wow!  A " & FGDistance.ToString & " yard kick by " & Kckr & "!  "
                    End If

                    PlayByPlay = PlayByPlay & " That makes the score " & lblVisitor.Text & " " & Str(Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)) & ", " & lblHome.Text & " " & Str(Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)) & ". "

            End Select
        Else 'Extra point is good
            If OffensiveTeam = lblHome.Text Then
                Select Case Quarter
                    Case 1
                        lblHQ1Score.Text = Val(lblHQ1Score.Text) + 1
                    Case 2
                        lblHQ2Score.Text = Val(lblHQ2Score.Text) + 1
                    Case 3
                        lblHQ3Score.Text = Val(lblHQ3Score.Text) + 1
                    Case 4
                        lblHQ4Score.Text = Val(lblHQ4Score.Text) + 1
                    Case Is >= 5
                        lblHQ5Score.Text = Val(lblHQ5Score.Text) + 1
                End Select
            Else
                Select Case Quarter
                    Case 1
                        lblVQ1Score.Text = Val(lblVQ1Score.Text) + 1
                    Case 2
                        lblVQ2Score.Text = Val(lblVQ2Score.Text) + 1
                    Case 3
                        lblVQ3Score.Text = Val(lblVQ3Score.Text) + 1
                    Case 4
                        lblVQ4Score.Text = Val(lblVQ4Score.Text) + 1
                    Case Is >= 5
                        lblVQ5Score.Text = Val(lblVQ5Score.Text) + 1
                End Select
            End If
        End If 'regular play...

        ' Shows the full PlayByPlay, including the distance announcement made at the start of a
        ' regular try.
        lblResult.Text = PlayByPlay

        ' Totals are rebuilt from the five quarter labels only on paths that reach here, so they
        ' include the 3 or 1 just added.
        lblVTotalScore.Text = Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)
        lblHTotalScore.Text = Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)

    End Sub

End Class
