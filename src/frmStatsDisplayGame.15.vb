' Builds HTML breakdown tables of passing and rushing for one game from the play-by-play XML in
' xmlStats, and appends them to txtStats. Each method makes two passes over the
' /STATSDATA/PLAYDATA nodes. The first pass collects up to ten distinct player numbers per side,
' split by whether POSSESSION matches lblVisit.Text. The second pass rescans the plays once for
' each collected player and builds that player's totals into one table row. A scan stops at the
' first play index where a node or child element cannot be read, so play numbering must run
' contiguously from 1.
Imports System.Xml
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

#Region "Methods"
#Region "    HTML Breakdown Passing"
    ''' <summary>
    ''' Produces a ten-column passing table, with one row per passer for the visiting side and then
    ''' the home side. Rows come out in the order each passer first appears in the plays. Counters
    ''' are reset after every slot, so no totals leak from one passer to the next.
    ''' </summary>
    Public Sub HTMLBrkPassingX()
        Dim PerX As Single
        Dim Att As Short
        Dim PBU As Short
        Dim Yds As Short
        Dim TDs As Short
        Dim Eff As Short
        Dim FirstP As Short
        Dim VPlayer() As Short
        Dim LPlayer() As Short
        Dim Player As Short
        Dim RB As Short
        Dim LastP As Short
        Dim TeamX As Short
        Dim ThisTeam As String
        Dim RatQBx, RatQBy, RatQBz, RatQBq1, RatQBq2 As Single
        Dim PassLong As Short


        ' Slots 1 to 10 are used and slot 0 stays unused. A value of 0 marks an empty slot, which
        ' is why passer number 0 can never be listed.
        ReDim VPlayer(10)
        ReDim LPlayer(10)
        Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False

        ' SelectSingleNode returns Nothing past the last play, and the InnerText access then
        ' throws, which is the only exit from this loop. DoEvents keeps the form responsive while
        ' the status label updates.
        Do
            Application.DoEvents()
            lblInfo.Text = "Configuring Passing Stats..."
            Try
                RB = RB + 1
                ' Plays with no passer, or with PLAY 999, are skipped during collection. PLAY 998
                ' plays can still add a passer here, but the second pass does not count them.
                If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSER").InnerText.Trim) = 0 Or _
                 Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PLAY").InnerText.Trim) = 999) Then
                Else
                    ' Any possession value other than the visitor label counts as the home side.
                    If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/POSSESSION").InnerText.Trim = lblVisit.Text) Then
                        FirstP = 1
                        Do
                            ' The loop either finds the passer already listed or takes the first
                            ' empty slot. An eleventh distinct passer on one side runs past slot
                            ' 10 and is silently dropped.
                            If VPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSER").InnerText.Trim Then
                                Exit Do
                            End If
                            If VPlayer(FirstP) = 0 Then
                                VPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSER").InnerText.Trim
                                Exit Do
                            End If
                            FirstP = FirstP + 1
                        Loop Until FirstP > 10
                    Else
                        FirstP = 1
                        Do
                            If (LPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSER").InnerText.Trim) Then
                                Exit Do
                            End If
                            If LPlayer(FirstP) = 0 Then
                                LPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSER").InnerText.Trim
                                Exit Do
                            End If
                            FirstP = FirstP + 1
                        Loop Until FirstP > 10

                    End If
                End If
            Catch
                ' A missing child element in a middle play also ends the scan early, so later
                ' plays are then ignored.
                Exit Do
            End Try
        Loop
        ' RB is the first index that failed, so LastP is the number of plays read. For example, a
        ' failure at RB 41 means plays 1 to 40.
        LastP = RB - 1
        ThisTeam = "<p>" + vbCrLf
        ThisTeam = ThisTeam + "<table cellpadding='3' border='1' width='50%'>" + vbCrLf
        ' TeamX 1 reads VPlayer under VisitTeamS and TeamX 2 reads LPlayer under HomeTeamS. An
        ' empty row separates the two blocks.
        For TeamX = 1 To 2
            If TeamX = 1 Then
                ThisTeam = ThisTeam + "<tr><th colspan='10'>" + VisitTeamS + "</th></tr>" + vbCrLf
            Else
                ThisTeam = ThisTeam + "<tr></tr><tr><th colspan='10'>" + HomeTeamS + "</th></tr>" + vbCrLf
            End If
            ThisTeam = ThisTeam + "<tr><th>Passer</th><th>Att</th><th>Comp</th>" + _
                "<th>Pct</th><th>Int</th><th>Yds</th><th>Lng</th><th>TDs</th><th>Avg</th><th>Rat</th></tr>" + vbCrLf
            For FirstP = 1 To 10
                If (TeamX = 1) Then
                    Player = VPlayer(FirstP)
                Else
                    Player = LPlayer(FirstP)
                End If
                If Player <> 0 Then
                    RB = 0
                    Do
                        RB = RB + 1
                        Try
                            ' Only real plays for this passer count. PLAY 999 and 998 are
                            ' excluded, as are two-point tries marked 2P or 2N in FIRSTDOWN.
                            If (Player = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSER").InnerText.Trim) And _
                          Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PLAY").InnerText.Trim) <> 999 And _
                          Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PLAY").InnerText.Trim) <> 998 And _
                          xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/FIRSTDOWN").InnerText.Trim <> "2P" And _
                          xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/FIRSTDOWN").InnerText.Trim <> "2N") Then
                                ' The longest pass is the largest numeric PASSRESULT. Because it
                                ' starts at 0, text results and losses never change it.
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSRESULT").InnerText.Trim) > PassLong Then
                                    PassLong = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSRESULT").InnerText.Trim)
                                End If
                                ' A touchdown is credited only when the play was not also an
                                ' interception or fumble.
                                If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/FIRSTDOWN").InnerText.Trim = "TD" And _
                                xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/TURNOVER").InnerText.Trim <> "I" And _
                                xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/TURNOVER").InnerText.Trim <> "F") Then
                                    TDs = TDs + 1
                                End If
                                ' Sacks add nothing to attempts, completions or yards.
                                If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSRESULT").InnerText.Trim <> "sak") Then
                                    Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSRESULT").InnerText.Trim
                                        Case "inc", "blk"
                                            Att = Att + 1
                                        Case "int"
                                            Att = Att + 1
                                        Case Else
                                            ' Any other text, or a numeric 0, counts as an attempt
                                            ' and completion only when there is no penalty result.
                                            ' For example, "0" with PENALTYRESULT empty counts 1
                                            ' attempt and 1 completion for 0 yards.
                                            If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSRESULT").InnerText.Trim) = 0) Then
                                                If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PENALTYRESULT").InnerText.Trim = "") Then
                                                    Att = Att + 1
                                                    Eff = Eff + 1
                                                End If
                                            Else
                                                Att = Att + 1
                                                Eff = Eff + 1
                                            End If
                                            Yds = Yds + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PASSRESULT").InnerText.Trim)
                                    End Select
                                End If
                                ' TURNOVER "I" is tallied into PBU, which fills the Int column.
                                If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/TURNOVER").InnerText.Trim = "I") Then
                                    PBU = PBU + 1
                                End If
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop Until RB >= LastP
                    ' The row begins with name, Att and Comp. Str gives non-negative numbers a
                    ' leading space.
                    Dim ThisTeam2(7) As String
                    ThisTeam2(0) = ThisTeam
                    ThisTeam2(1) = "<tr><td>"
                    ThisTeam2(2) = PlayerNames(Player)
                    ThisTeam2(3) = "</td><td>"
                    ThisTeam2(4) = Str(Att)
                    ThisTeam2(5) = "</td><td>"
                    ThisTeam2(6) = Str(Eff)
                    ThisTeam2(7) = "</td><td>"

                    ThisTeam = String.Concat(ThisTeam2)
                    If Att <> 0 Then
                        ' This is completion percentage. For example, 13 of 20 gives "65.0".
                        ' Format "#.0" drops the leading zero below 1, so 0.5 prints ".5".
                        ThisTeam = ThisTeam + Format(((Eff * 100) / Att), "#.0") + "</td><td>"
                    Else
                        ThisTeam = ThisTeam + " -.-</td><td>"
                    End If
                    ReDim ThisTeam2(8)
                    ThisTeam2(0) = ThisTeam
                    ThisTeam2(1) = Str(PBU)
                    ThisTeam2(2) = "</td><td>"
                    ThisTeam2(3) = Str(Yds)
                    ThisTeam2(4) = "</td><td>"
                    ThisTeam2(5) = Str(PassLong)
                    ThisTeam2(6) = "</td><td>"
                    ThisTeam2(7) = Str(TDs)
                    ThisTeam2(8) = "</td><td>"

                    ThisTeam = String.Concat(ThisTeam2)
                    If Att <> 0 Then
                        ' This is yards per attempt. 200 yards on 20 attempts gives "10.0".
                        ThisTeam = ThisTeam + Format(((Yds) / Att), "#.0")
                        ThisTeam = ThisTeam + "</td><td>"
                    Else
                        ThisTeam = ThisTeam + " -.-   </td><td>"
                    End If

                    ' This is the passer rating formula. Each of the four parts is clamped to 0
                    ' through 2.375 and the sum is scaled by 100/6. For example, 20 Att, 13 Comp,
                    ' 200 Yds, 2 TD and 1 Int give parts of 1.75, 1.75, 2.0 and 1.125, summing to
                    ' 6.625, which yields 110.4.
                    If Att <> 0 Then
                        RatQBq1 = ((Eff / Att) - 0.3) / 0.2
                        If RatQBq1 < 0 Then RatQBq1 = 0
                        If RatQBq1 > 2.375 Then RatQBq1 = 2.375
                        RatQBq2 = ((Yds / Att) - 3) / 4
                        If RatQBq2 < 0 Then RatQBq2 = 0
                        If RatQBq2 > 2.375 Then RatQBq2 = 2.375
                        RatQBz = (TDs / Att) / 0.05
                        If RatQBz < 0 Then RatQBz = 0
                        If RatQBz > 2.375 Then RatQBz = 2.375
                        RatQBy = (0.095 - (PBU / Att)) / 0.04
                        If RatQBy < 0 Then RatQBy = 0
                        If RatQBy > 2.375 Then RatQBy = 2.375
                        RatQBx = (RatQBq1 + RatQBq2 + RatQBz + RatQBy) * 100 / 6
                    Else
                        ' With no attempts the rating prints ".0" under the "#.0" format.
                        RatQBx = 0
                    End If
                    ThisTeam = ThisTeam + Format(RatQBx, "#.0") + "</td></tr>" + vbCrLf
                End If
                ' These resets run for empty slots too, leaving every counter at 0 before the next
                ' player.
                Att = 0
                Eff = 0
                PassLong = 0
                TDs = 0
                Yds = 0
                PerX = 0
                PBU = 0
                RatQBq1 = 0
                RatQBq2 = 0
                RatQBz = 0
                RatQBy = 0
                RatQBx = 0

            Next FirstP
            ThisTeam = ThisTeam + vbCrLf
        Next TeamX
        ThisTeam = ThisTeam + "</table><p>" + vbCrLf
        ' The table is appended to existing text, so calling this method twice repeats the table.
        txtStats.Text = txtStats.Text + ThisTeam
        Cursor = Cursors.Default
    End Sub
#End Region
#Region "    HTML Breakdown Running"
    ''' <summary>
    ''' Produces a rushing table in the same two-pass way as the passing table, keyed on BALLCARRIER
    ''' instead of PASSER. Each row gives attempts, total yards, longest run, touchdowns and
    ''' average.
    ''' </summary>
    Public Sub HTMLBrkRunningX()
        Dim PerX As Single
        Dim Att As Short
        Dim TDs As Short
        Dim FirstP As Short
        Dim VPlayer() As Short
        Dim LPlayer() As Short
        Dim Player As Short
        Dim RB As Short
        Dim LastP As Short
        Dim TeamX As Short
        Dim ThisTeam As String
        Dim ThisRushAvgX As Short
        Dim RushLong As Short

        ReDim VPlayer(10)
        ReDim LPlayer(10)
        Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False
        Do
            Application.DoEvents()
            lblInfo.Text = "Configuring Rushing Stats..."
            Try
                RB = RB + 1
                ' A carrier of 0 or a PLAY of 999 is skipped. As in passing, only ten distinct
                ' carriers per side fit, and any more are dropped.
                If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/BALLCARRIER").InnerText.Trim) = 0 Or _
                 Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PLAY").InnerText.Trim) = 999) Then
                Else
                    If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/POSSESSION").InnerText.Trim = lblVisit.Text) Then
                        FirstP = 1
                        Do
                            If VPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/BALLCARRIER").InnerText.Trim Then
                                Exit Do
                            End If
                            If VPlayer(FirstP) = 0 Then
                                VPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/BALLCARRIER").InnerText.Trim
                                Exit Do
                            End If
                            FirstP = FirstP + 1
                        Loop Until FirstP > 10
                    Else
                        FirstP = 1
                        Do
                            If (LPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/BALLCARRIER").InnerText.Trim) Then
                                Exit Do
                            End If
                            If LPlayer(FirstP) = 0 Then
                                LPlayer(FirstP) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/BALLCARRIER").InnerText.Trim
                                Exit Do
                            End If
                            FirstP = FirstP + 1
                        Loop Until FirstP > 10

                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop
        ' LastP is the count of plays read before the first failed lookup.
        LastP = RB - 1

        ThisTeam = vbCrLf
        ThisTeam = ThisTeam + "<table cellpadding='3' border='1' width='50%'>" + vbCrLf
        For TeamX = 1 To 2
            If TeamX = 1 Then
                ThisTeam = ThisTeam + "<tr><th colspan='9'>" + VisitTeamS + "</th></tr>" + vbCrLf
            Else
                ThisTeam = ThisTeam + "<tr></tr><tr><th colspan='9'>" + HomeTeamS + "</th></tr>" + vbCrLf
            End If
            ThisTeam = ThisTeam + "<tr><th>Runner</th><th>Att</th><th>Yds</th><th>Lng</th><th>TDs</th><th>Avg</th></tr>" + vbCrLf
            For FirstP = 1 To 10
                If (TeamX = 1) Then
                    Player = VPlayer(FirstP)
                Else
                    Player = LPlayer(FirstP)
                End If
                ' The play index restarts for every slot. Resetting here, outside the If, also
                ' applies to empty slots.
                RB = 0
                If Player <> 0 Then
                    Do
                        RB = RB + 1
                        Try
                            ' This uses the same play filter as passing: PLAY 998 and 999 and
                            ' two-point tries are excluded.
                            If (Player = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/BALLCARRIER").InnerText.Trim) And _
                      Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PLAY").InnerText.Trim) <> 999 And _
                      Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/PLAY").InnerText.Trim) <> 998 And _
                      xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/FIRSTDOWN").InnerText.Trim <> "2P" And _
                      xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/FIRSTDOWN").InnerText.Trim <> "2N") Then
                                ' ThisRushAvgX collects total rushing yards. Negative RUNRESULT
                                ' values lower it, while the longest run starts at 0 and only
                                ' increases.
                                ThisRushAvgX = ThisRushAvgX + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/RUNRESULT").InnerText.Trim)
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/RUNRESULT").InnerText.Trim) > RushLong Then
                                    RushLong = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/RUNRESULT").InnerText.Trim)
                                End If
                                ' Every matching play counts as a carry, whatever its result.
                                Att = Att + 1
                                ' A fumble on a touchdown play takes away the touchdown credit.
                                If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/FIRSTDOWN").InnerText.Trim = "TD" And _
                                xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & RB & "]/TURNOVER").InnerText.Trim <> "F") Then
                                    TDs = TDs + 1
                                End If
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop Until RB >= LastP
                    ' The row builds cells for name, Att, Yds, Lng and TDs, with the leading space
                    ' that Str adds to each number.
                    Dim ThisTeam2(11) As String
                    ThisTeam2(0) = ThisTeam
                    ThisTeam2(1) = "<tr><td>"
                    ThisTeam2(2) = PlayerNames(Player)
                    ThisTeam2(3) = "</td><td>"
                    ThisTeam2(4) = Str(Att)
                    ThisTeam2(5) = "</td><td>"
                    ThisTeam2(6) = Str(ThisRushAvgX)
                    ThisTeam2(7) = "</td><td>"
                    ThisTeam2(8) = Str(RushLong)
                    ThisTeam2(9) = "</td><td>"
                    ThisTeam2(10) = Str(TDs)
                    ThisTeam2(11) = "</td><td>"

                    ThisTeam = String.Concat(ThisTeam2)
                    If Att <> 0 Then
                        ' The average is total yards over carries. For example, 47 yards on 10
                        ' carries gives "4.7".
                        ThisTeam = ThisTeam + Format(((ThisRushAvgX) / Att), "#.0") + "</td></tr>" + vbCrLf
                    Else
                        ThisTeam = ThisTeam + "-.-</td></tr>" + vbCrLf
                    End If
                End If
                ' Counters are cleared before each slot so each runner's totals start from zero.
                Att = 0
                RushLong = 0
                TDs = 0
                ThisRushAvgX = 0
                PerX = 0
            Next FirstP
            ThisTeam = ThisTeam + vbCrLf
        Next TeamX
        ThisTeam = ThisTeam + "</table><p>" + vbCrLf
        ' The rushing table is appended after whatever txtStats already holds, such as an earlier
        ' passing table.
        txtStats.Text = txtStats.Text + ThisTeam
        Cursor = Cursors.Default
    End Sub
#End Region
#End Region

End Class
