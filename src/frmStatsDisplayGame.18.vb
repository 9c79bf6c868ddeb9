' Builds two HTML tables of per-player game statistics from the play-by-play XML in xmlStats: one
' for defenders and one for offensive players. Each method first scans the PLAYDATA records in
' order, tallying counts into local arrays indexed by player number. It then walks numbers 1 to
' 200, printing players 1–100 under VisitTeamS and 101–200 under HomeTeamS, and appends the markup
' to txtStats. Both methods share the form's xmlStats, PlayerNames, team names, ProgressBar1 and
' lblInfo, so xmlStats must be loaded and PlayerNames filled up to index 200 before either is
' called.
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Tallies each defender's matchups, sacks, interceptions, fumbles, touchdowns and snaps over
    ''' every play, then renders one table row per defender who was on the field at least once.
    ''' </summary>
    Public Sub HTMLBrkDefenseX()

        Dim DoneStr As String
        Dim i As Short

        ' Every tally array is indexed by player number 0 to 200, and HomeTeam/HomeTeamWon hold
        ' matchups faced and won whatever the player's team. Index 0 collects blank slots, because
        ' Val of empty text is 0, and it is never rendered.
        Dim HomeTeam(200) As Short
        Dim HomeTeamWon(200) As Short

        Dim MatchupDefense As Short

        Dim ValHold As Short


        Dim FF(200) As Short
        Dim Interceptions(200) As Short
        Dim IntValue(200) As Short
        Dim ID(200) As Short
        Dim Sacks(200) As Short
        Dim SackValue(200) As Short

        Dim TDAllowed(200) As Short

        Dim DOnField(200) As Short

        Dim HomeTeamSack(100) As Short
        Dim VisitTeamSack(100) As Short


        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False

        ProgressBar1.Maximum = 200
        ProgressBar1.Value = 0


        ' HomeTeamS & VisitTeamS, PlayerNames

        i = 0
        ' The loop has no bound. XPath positions are 1-based, and when PLAYDATA[i] does not exist
        ' SelectSingleNode returns Nothing, so reading InnerText throws and the Catch ends the
        ' scan. Any other exception, such as a player number above 200, ends it the same way, and
        ' later plays are not counted.
        Do While True
            ' DoEvents lets the form repaint and the label update during the scan.
            Application.DoEvents()
            lblInfo.Text = "Configuring Defensive Breakdowns..."
            i = i + 1
            Try

                'XX for Defender  
                'FF where defender forced and another recovered
                'RR Fumble Recovery
                'II Interception
                'First figure turnovers and Return

                'this if helps with speed
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/TURNOVER").InnerText.Trim = "F" Then
                    ' This check runs for every play, including those with PLAY 998 or higher. It
                    ' credits the returner with a recovery (the FR half of the FF/FR column) and
                    ' with a touchdown when FIRSTDOWN is "TD". Val returns a Double that is
                    ' narrowed to Short here.
                    ValHold = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RETURNER").InnerText.Trim)
                    If ValHold <> 0 Then
                        ID(ValHold) += 1
                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/FIRSTDOWN").InnerText.Trim = "TD" Then
                            TDAllowed(ValHold) += 1
                        End If
                    End If
                End If


                MatchupDefense = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPDEFENSE").InnerText.Trim)
                ' And does not short-circuit, so PLAY and PLAYTYPE are read even when
                ' MatchupDefense is 0; a missing node there also ends the scan. Plays numbered 998
                ' or above and kick plays (PLAYTYPE "K") are not counted as matchups.
                If MatchupDefense <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim) < 998 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAYTYPE").InnerText.Trim <> "K" Then
                    HomeTeam(MatchupDefense) += 1
                    ' A matchup counts as won when MATCHUPWINNER holds this defender's own number.
                    If MatchupDefense = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPWINNER").InnerText.Trim) Then
                        HomeTeamWon(MatchupDefense) += 1
                    End If
                    ' if defenders made a sack
                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/SACKRESULT").InnerText.Trim) < 0 Then
                        ' A sack shows as negative yards in SACKRESULT. For example, "-7" adds 1
                        ' to Sacks and 7 to SackValue, so SYds shows positive yardage.
                        Sacks(MatchupDefense) += 1
                        SackValue(MatchupDefense) += -Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/SACKRESULT").InnerText.Trim)
                    End If
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/TURNOVER").InnerText.Trim = "I" Then
                        Interceptions(MatchupDefense) += 1
                        ' RETURNRESULT is added as it stands, so a negative return lowers IYds. A
                        ' "TD" in FIRSTDOWN on an interception counts in the matchup defender's
                        ' TDs column.
                        IntValue(MatchupDefense) += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RETURNRESULT").InnerText.Trim)
                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/FIRSTDOWN").InnerText.Trim = "TD" Then
                            TDAllowed(MatchupDefense) += 1
                        End If
                    End If


                    ' Both "F" and "f" count as forced fumbles. Only an uppercase "F" with a
                    ' nonzero RETURNER also credits a recovery in the block above.
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/TURNOVER").InnerText.Trim = "F" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/TURNOVER").InnerText.Trim = "f" Then
                        FF(MatchupDefense) += 1
                    End If

                End If


                ' need to count the total defenders on field for that team A can not use the 0 because team starts as 0, not 1
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim) < 998 Then
                    ' Each of the 11 DEFONFIELD slots adds one snap for the listed player, and an
                    ' empty slot adds to index 0. This Plays count decides later whether a row is
                    ' printed.
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD0").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD1").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD2").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD3").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD4").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD5").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD6").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD7").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD8").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD9").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFONFIELD10").InnerText.Trim)) += 1



                End If


            Catch
                Exit Do
            End Try

        Loop

        ' The table is built in a local string and appended in one assignment, so repeated calls
        ' add further tables after the existing text.
        DoneStr = vbCrLf

        DoneStr += "<table cellpadding='3' border='1' bgcolor='whitesmoke' width='50%'>" & vbCrLf

        ' The loop bound matches ProgressBar1.Maximum of 200. Numbers 1–100 fall under the
        ' visiting-team header and 101–200 under the home-team header.
        For i = 1 To 200
            ProgressBar1.Value = i
            If i = 1 Then
                DoneStr += "<tr><th colspan='10'>" & VisitTeamS & "</th></tr>" & vbCrLf
                DoneStr += "<tr><th>Defender</th><th>Match</th><th>Won</th><th>Sack</th><th>SYds</th><th>Int</th><th>IYds</th><th>FF/FR</th><th>TDs</th><th>Plays</th></tr>" & vbCrLf
            ElseIf i = 101 Then
                DoneStr += "<tr><th colspan='10'>" & HomeTeamS & "</th></tr>" & vbCrLf
                DoneStr += "<tr><th>Defender</th><th>Match</th><th>Won</th><th>Sack</th><th>SYds</th><th>Int</th><th>IYds</th><th>FF/FR</th><th>TDs</th><th>Plays</th></tr>" & vbCrLf
            End If
            ' Only players with at least one snap get a row, so a defender credited with matchups
            ' but never listed on the field is left out.
            If DOnField(i) > 0 Then
                ' The FF/FR cell joins forced fumbles and recoveries with a slash; for example, 2
                ' forced and 1 recovered gives "2/1".
                DoneStr += "<tr><td>" & PlayerNames(i) & "</td><td>" & HomeTeam(i).ToString & "</td><td>" & HomeTeamWon(i).ToString & "</td><td>" & Sacks(i).ToString & "</td><td>" & SackValue(i).ToString & "</td><td>" & Interceptions(i).ToString & "</td><td>" & IntValue(i).ToString & "</td><td>" & FF(i).ToString & "/" & ID(i).ToString & "</td><td>" & TDAllowed(i).ToString & "</td><td>" & DOnField(i).ToString & "</td></tr>" & vbCrLf
            End If
            If i = 101 Then DoneStr += vbCrLf
        Next
        DoneStr += "</table><p>" & vbCrLf

        txtStats.Text += DoneStr
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Follows the same scan-then-render pattern as the defensive breakdown, but counts only
    ''' offensive matchups faced and won and snaps from the OFFONFIELD slots. The whole play is
    ''' skipped when PLAY is 998 or higher.
    ''' </summary>
    Public Sub HTMLBrkOffenseX()

        Dim DoneStr As String
        Dim i As Short

        Dim HomeTeam(200) As Short
        Dim HomeTeamWon(200) As Short

        Dim MatchupOff As Short


        Dim FF(200) As Short
        Dim Interceptions(200) As Short
        Dim IntValue(200) As Short
        Dim ID(200) As Short
        Dim Sacks(200) As Short
        Dim SackValue(200) As Short

        Dim TDAllowed(200) As Short

        Dim DOnField(200) As Short

        Dim HomeTeamSack(50) As Short
        Dim VisitTeamSack(50) As Short


        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False
        ' The label is set once here. This scan does not call DoEvents, so the form may not
        ' repaint until it finishes.
        lblInfo.Text = "Configuring Offensive Breakdowns..."
        ProgressBar1.Maximum = 200
        ProgressBar1.Value = 0

        i = 0
        ' The loop ends only through the Catch, when PLAYDATA[i] is missing or a count index goes
        ' past 200.
        Do While True
            i = i + 1
            Try
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim) < 998 Then
                    MatchupOff = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPOFFENSE").InnerText.Trim)
                    ' Kick plays still add snaps below, but they add no matchup.
                    If MatchupOff <> 0 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAYTYPE").InnerText.Trim <> "K" Then
                        HomeTeam(MatchupOff) += 1
                        If MatchupOff = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPWINNER").InnerText.Trim) Then
                            HomeTeamWon(MatchupOff) += 1
                        End If
                    End If

                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD0").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD1").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD2").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD3").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD4").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD5").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD6").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD7").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD8").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD9").InnerText.Trim)) += 1
                    DOnField(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/OFFONFIELD10").InnerText.Trim)) += 1
                End If
            Catch
                Exit Do
            End Try

        Loop

        DoneStr = vbCrLf

        DoneStr += "<table cellpadding='3' border='1'  width='50%'>" & vbCrLf

        For i = 1 To 200
            ProgressBar1.Value = i
            ' Uses the same team split as the defensive table: numbers 1–100 are visitors and
            ' 101–200 are home players.
            If i = 1 Then
                DoneStr += "<tr><th colspan='9'>" & VisitTeamS & "</th></tr>" & vbCrLf
                DoneStr += "<tr><th>Offense</th><th>Match</th><th>Won</th><th>Plays</th></tr>" & vbCrLf
            ElseIf i = 101 Then
                DoneStr += "<tr><th colspan='9'>" & HomeTeamS & "</th></tr>" & vbCrLf
                DoneStr += "<tr><th>Offense</th><th>Match</th><th>Won</th><th>Plays</th></tr>" & vbCrLf
            End If
            If DOnField(i) > 0 Then
                DoneStr += "<tr><td>" & PlayerNames(i) & "</td><td>" & HomeTeam(i).ToString & "</td><td>" & HomeTeamWon(i).ToString & "</td><td>" & DOnField(i).ToString & "</td></tr>" & vbCrLf
            End If
            If i = 101 Then DoneStr += vbCrLf
            ' These line breaks go only into the HTML source; browsers ignore whitespace between
            ' rows.
            DoneStr += vbCrLf
        Next
        DoneStr += "</table><p>" & vbCrLf

        ' The table is appended after any existing text, such as a defensive table built earlier.
        txtStats.Text += DoneStr
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
    End Sub


End Class
