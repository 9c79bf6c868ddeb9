' Turns the game's XML stats document (xmlStats) into HTML fragments and adds them to the txtStats
' text box. One part reads the PLAYERSTATUS settings string one character per player slot and
' builds an injury table, with a section for the visiting team and one for the home team. The
' other part walks the PLAYDATA records in order, mapping player numbers to names through
' PlayerNames, and writes one table row per play. It then wraps the accumulated text with
' HTMLFooter. The log is started by the tbBtnLog toolbar button.
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    Public Sub HTMLBrkInjuriesX()
        Dim iCount As Short
        Dim cHold As String
        ' Each character is the status of one player slot. Character n matches PLAYER[n], using
        ' XPath's 1-based indexing.
        Dim sTmp As String = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYERSTATUS").InnerText.Trim
        Dim sBRK As String = vbCrLf

        sBRK &= "<table cellpadding='3' border='1' width='50%'>" & vbCrLf
        sBRK &= "<tr><th colspan='7'>" & VisitTeamS & " Injuries</th></tr>" & vbCrLf

        ' Slots 1 to 100 are listed under the visiting team's header and slots 101 to 200 under
        ' the home team's. Past the end of the string, Mid returns an empty string, which falls to
        ' Case Else and adds no row.
        For iCount = 1 To 100
            ' Only this first loop pumps messages and updates lblInfo, so the form stays
            ' responsive while the visiting half is scanned.
            Application.DoEvents()
            lblInfo.Text = "Checking Injuries..."
            cHold = Mid(sTmp, iCount, 1)
            ' "-", "U" and "N" produce no row. Letters A to M and P add a "missed a portion" row.
            ' Digits 1 to 5 add a games-missed row. Every other character, including "0" and "6"
            ' to "9", is silently skipped.
            Select Case cHold
                Case "-"
                Case "U"
                Case "N"
                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "P"
                    ' The name is written as first name, a period, then last name, for example
                    ' "Joe.Smith".
                    sBRK &= "<tr><td>" & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/FIRST_NAME").InnerText.Trim & "." & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/LAST_NAME").InnerText.Trim & " was injured and missed a portion of this game.</td></tr>" & vbCrLf
                Case Else
                    If cHold = "5" Or cHold = "4" Or cHold = "3" Or cHold = "2" Or cHold = "1" Then
                        ' The status digit itself is the game count: a "3" at position 12 gives
                        ' "PLAYER[12]'s name was injured and will miss 3 more game(s)."
                        sBRK &= "<tr><td>" & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/FIRST_NAME").InnerText.Trim & "." & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/LAST_NAME").InnerText.Trim & " was injured and will miss " & Mid(sTmp, iCount, 1) & " more game(s).</td></tr>" & vbCrLf
                    End If
            End Select

        Next
        sBRK &= vbCrLf
        sBRK &= "<tr><th colspan='7'>" & HomeTeamS & " Injuries</th></tr>" & vbCrLf
        ' Same rules as the visiting loop, applied to slots 101 to 200.
        For iCount = 101 To 200
            cHold = Mid(sTmp, iCount, 1)
            Select Case cHold
                Case "-"
                Case "U"
                Case "N"
                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "P"
                    sBRK &= "<tr><td>" & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/FIRST_NAME").InnerText.Trim & "." & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/LAST_NAME").InnerText.Trim & " was injured and missed a portion of this game.</td></tr>" & vbCrLf
                Case Else
                    If cHold = "5" Or cHold = "4" Or cHold = "3" Or cHold = "2" Or cHold = "1" Then
                        sBRK &= "<tr><td>" & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/FIRST_NAME").InnerText.Trim & "." & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & iCount & "]/LAST_NAME").InnerText.Trim & " was injured and will miss " & Mid(sTmp, iCount, 1) & " more game(s).</td></tr>" & vbCrLf
                    End If
            End Select
        Next

        sBRK &= "</table>"
        ' Appends to any existing text rather than replacing it.
        txtStats.Text &= sBRK & vbCrLf
    End Sub

    Public Sub HTMLStatsLogX()
        Dim iCall As Integer
        Dim iI As Integer
        Dim sData(100) As String
        ' With no stats file loaded, nothing is written and the cursor is left unchanged.
        If StatsBritero.StatsFile = "" Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False
        ScoringX()
        ' The page title is built from the current team and score labels. The line after it ends
        ' with </h1>, closing a heading element.
        Dim sHTML As String = HTMLHeader(lblVisit.Text & " " & lblVScore.Text & " vs. " & lblHome.Text & " " & lblHScore.Text & " Game Log")
        sHTML &= "Played " & xmlStats.SelectSingleNode("/STATSDATA/DATESTARTED").InnerText.Trim & "</h1>" & vbCrLf
        sHTML &= "<table cellpadding='3' border='1' width='50%'>" & vbCrLf
        sHTML &= "<tr><th>Q</th><th>Pos</th><th>Time</th><th>YardLine</th>"
        sHTML &= "<th>Down</th><th>ToGo</th><th>Type</th><th>Play#</th>"
        sHTML &= "<th>Runner</th><th>Passer</th><th>Receiver</th><th>Kicker</th>"
        sHTML &= "<th>Returner</th><th>Ret</th><th>Yards</th><th>TO</th><th>FD</th>"
        sHTML &= "<th>FG</th><th>Pen</th><th>MatchO</th><th>MatchD</th></tr>" & vbCrLf
        If StatsBritero.StatsFile = "" Then
            Exit Sub
        End If
        ' Plays are read as PLAYDATA[1], [2], and so on until a read fails. When the node for
        ' iCall is missing, SelectSingleNode returns Nothing and the .InnerText access throws. The
        ' Catch below turns that into the end of the loop.
        Do While True
            Try
                ' A row is added to sHTML only after every field of the play is read. A play that
                ' fails partway, for example because of a missing child node, a non-numeric yard
                ' line or a player number outside PlayerNames, is dropped along with all plays
                ' after it.
                iCall += 1

                sData(1) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/QUARTER").InnerText.Trim
                sData(2) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/TIME").InnerText.Trim
                sData(22) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/TIMEUSED").InnerText.Trim
                sData(23) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/TIMEREMAINING").InnerText.Trim

                ' The string is converted to a number for the comparison. Below 50 the spot is
                ' shown on the home side as the raw value, so 23 becomes the home initials
                ' followed by "23".
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/YARDLINE").InnerText.Trim < 50 Then
                    sData(3) = xmlStats.SelectSingleNode("/STATSDATA/HOMEINITIALS").InnerText.Trim & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/YARDLINE").InnerText.Trim
                ElseIf xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/YARDLINE").InnerText.Trim > 50 Then
                    ' Above 50 the yard line is mirrored onto the visitor's side: 70 gives 50 -
                    ' |70 - 50| = 30. Str adds a leading space for positive numbers, so " 30"
                    ' follows the initials.
                    sData(3) = xmlStats.SelectSingleNode("/STATSDATA/VISITINITIALS").InnerText.Trim & Str(50 - Math.Abs(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/YARDLINE").InnerText.Trim - 50)))
                ElseIf xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/YARDLINE").InnerText.Trim = 50 Then
                    sData(3) = "Midfld"
                End If
                ' Caps the yard-line cell at 7 characters.
                sData(3) = Mid(sData(3), 1, 7)

                sData(4) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/DOWN").InnerText.Trim
                sData(5) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/TOGO").InnerText.Trim
                ' The Yards column starts as YARDAGE, but the return, pass and field-goal steps
                ' below can overwrite it. The last one that applies wins.
                sData(6) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/YARDAGE").InnerText.Trim

                ' Possession is compared with the HOMETEAMS node text. Any other value, including
                ' an empty one, is shown as the visitor.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/POSSESSION").InnerText.Trim = xmlStats.SelectSingleNode("/STATSDATA/HOMETEAMS").InnerText.Trim Then
                    sData(7) = xmlStats.SelectSingleNode("/STATSDATA/HOMEINITIALS").InnerText.Trim & ""
                Else
                    sData(7) = xmlStats.SelectSingleNode("/STATSDATA/VISITINITIALS").InnerText.Trim & ""
                End If

                sData(8) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/TURNOVER").InnerText.Trim
                sData(9) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/FIRSTDOWN").InnerText.Trim
                sData(10) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PLAYTYPE").InnerText.Trim
                iI = 0
                ' A number of zero or non-numeric text leaves iI at 0, so the slot 0 entry of
                ' PlayerNames is shown.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/BALLCARRIER").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/BALLCARRIER").InnerText.Trim)
                End If
                sData(11) = PlayerNames(iI)
                iI = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/RECEIVER").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/RECEIVER").InnerText.Trim)
                End If
                sData(12) = PlayerNames(iI)

                iI = 0
                ' Kickoff returns take priority over punt returns, which take priority over other
                ' returns. A non-blank KORETURNER wins even when its value is 0. In that case the
                ' returner cell is blank and the Yards cell is cleared.
                If Trim(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/KORETURNER").InnerText.Trim) <> "" Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/KORETURNER").InnerText.Trim)
                    If iI <> 0 Then
                        sData(13) = PlayerNames(iI)
                    Else
                        sData(13) = ""
                    End If
                    iI = 0
                    sData(14) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/KORETURNRESULT").InnerText.Trim
                    sData(6) = ""

                ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PTRETURNER").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PTRETURNER").InnerText.Trim)
                    sData(13) = PlayerNames(iI)
                    iI = 0
                    sData(14) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PTRETURNRESULT").InnerText.Trim
                    ' For punt returns, the Yards column shows the punt result instead of the
                    ' yardage.
                    sData(6) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PUNTRESULT").InnerText.Trim

                ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/RETURNER").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/RETURNER").InnerText.Trim)
                    sData(13) = PlayerNames(iI)
                    iI = 0
                    sData(14) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/RETURNRESULT").InnerText.Trim
                    sData(6) = ""
                Else
                    iI = 0
                    sData(13) = PlayerNames(iI)
                    sData(14) = ""
                End If

                ' A nonzero passer replaces Yards with PASSRESULT. A field-goal result further
                ' down still overrides this.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PASSER").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PASSER").InnerText.Trim)
                    sData(15) = PlayerNames(iI)
                    sData(6) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PASSRESULT").InnerText.Trim
                Else
                    sData(15) = ""
                End If

                iI = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/KICKER").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/KICKER").InnerText.Trim)
                End If
                ' When both kicker and punter are nonzero, the punter's name is the one shown.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PUNTER").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PUNTER").InnerText.Trim)
                End If
                sData(16) = PlayerNames(iI)
                iI = 0
                sData(17) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PENALTYRESULT").InnerText.Trim
                sData(18) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/FGRESULT").InnerText.Trim
                ' Any non-blank field-goal result puts the kick distance in the Yards column.
                If sData(18).Trim <> "" Then
                    sData(6) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/FGDISTANCE").InnerText.Trim
                End If

                iI = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/MATCHUPOFFENSE").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/MATCHUPOFFENSE").InnerText.Trim)
                End If

                sData(19) = PlayerNames(iI)
                ' A star marks the matchup winner. Offense 12 with winner 12 gives "*" plus that
                ' player's name. Because iI stays 0 when there is no matchup player, a winner
                ' value of 0 (or non-numeric text) also stars the slot 0 entry.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/MATCHUPWINNER").InnerText.Trim) = iI Then
                    sData(19) = "*" & sData(19)
                End If
                iI = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/MATCHUPDEFENSE").InnerText.Trim) <> 0 Then
                    iI = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/MATCHUPDEFENSE").InnerText.Trim)
                End If

                sData(20) = PlayerNames(iI)
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/MATCHUPWINNER").InnerText.Trim) = iI Then
                    sData(20) = "*" & sData(20)
                End If

                sData(21) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & (iCall) & "]/PLAY").InnerText.Trim

                ' The cells are emitted in the header's column order, not the order of the sData
                ' indexes.
                sHTML &= "<tr><td>" & sData(1) & "</td>"
                sHTML &= "<td>" & sData(7) & "</td>"
                sHTML &= "<td>" & sData(2) & "</td>"
                sHTML &= "<td>" & sData(3) & "</td>"
                sHTML &= "<td>" & sData(4) & "</td>"
                sHTML &= "<td>" & sData(5) & "</td>"
                sHTML &= "<td>" & sData(10) & "</td>"
                sHTML &= "<td>" & sData(21) & "</td>"
                sHTML &= "<td>" & sData(11) & "</td>"
                sHTML &= "<td>" & sData(15) & "</td>"
                sHTML &= "<td>" & sData(12) & "</td>"
                sHTML &= "<td>" & sData(16) & "</td>"
                sHTML &= "<td>" & sData(13) & "</td>"
                sHTML &= "<td>" & sData(14) & "</td>"
                sHTML &= "<td>" & sData(6) & "</td>"
                sHTML &= "<td>" & sData(8) & "</td>"
                sHTML &= "<td>" & sData(9) & "</td>"
                sHTML &= "<td>" & sData(18) & "</td>"
                sHTML &= "<td>" & sData(17) & "</td>"
                sHTML &= "<td>" & sData(19) & "</td>"
                sHTML &= "<td>" & sData(20) & "</td></tr>" & vbCrLf
            Catch
                Exit Do
            End Try
        Loop
        sHTML &= "</table><p>" & vbCrLf

        txtStats.Text &= sHTML
        ' HTMLFooter receives the whole text box content along with the lblInfo text, and its
        ' result replaces the content.
        txtStats.Text = HTMLFooter(txtStats.Text, lblInfo.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tbBtnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnLog.Click
        ' The toolbar's log button rebuilds the game log and appends it to whatever txtStats
        ' already holds.
        HTMLStatsLogX()
    End Sub

End Class
