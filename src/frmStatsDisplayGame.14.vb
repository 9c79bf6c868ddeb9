' Adds up each team's points by quarter from the PLAYDATA records in xmlStats, shows the totals in
' the score labels, and appends an HTML summary to txtStats. The summary is a linescore table
' followed by a list of scoring plays, grouped quarter by quarter. HTMLScoringX walks the records
' twice with the same 1-based index: the first pass adds up points and the second writes one row
' per scoring event, so both passes depend on the same record layout. Teams are told apart only by
' comparing each record's POSSESSION text with lblHome.Text or lblVisit.Text. Each loop runs until
' a lookup throws, which is how it stops after the last record.
Option Explicit On

Imports System.IO.Path

Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs xmlStats loaded and the team labels set, since both passes read them; the result is
    ''' added to txtStats.Text rather than replacing it, so each call appends another copy of the
    ''' summary.
    ''' </summary>
    Public Sub HTMLScoringX()
        ' Section carries the current play's home points and T its visitor points once possession
        ' has been resolved.
        Dim Section As Short
        Dim LastQuarter As Short
        Dim HTMLTable As String

        ' VisPAT2 holds points earned by the team in possession on the current play and HomeTD
        ' points earned by its opponent; they are mapped to home and visitor only after POSSESSION
        ' is read.
        Dim VisPAT2 As Short
        Dim HomeTD As Short
        Dim FGR As String
        Dim ST As String


        ' Per-quarter points for the visitor (V) and home (H) teams; any quarter value other than
        ' "1" to "4" goes into the OT slot, and the TOT values are the sums of the five slots.
        Dim V1SC, V2SC, V3SC, V4SC, VOT, VTOT As Short
        Dim H1SC, H2SC, H3SC, H4SC, HOT, HTOT As Short

        Dim T As Short
        Dim Quarter As String

        Dim I As Short = 0

        Dim PlayType As String = ""
        Dim Trouble As String = ""
        Dim Phase As String = ""


        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False

        ' The loop has no explicit bound. When an XPath matches nothing, SelectSingleNode yields
        ' Nothing and reading InnerText throws, and the Catch turns that into the exit. A record
        ' missing any element read here therefore also ends the count, dropping that record and
        ' every one after it.
        Do
            I = I + 1
            Try
                Phase = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FIRSTDOWN").InnerText.Trim()
                If Phase = "TD" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PUNTER").InnerText.Trim() = "" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TURNOVER").InnerText.Trim() <> "I" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TURNOVER").InnerText.Trim() <> "F" Then
                        VisPAT2 = 6
                    Else
                        HomeTD = 6
                    End If
                ElseIf Phase = "2P" Then
                    ' 2P is credited to the team in possession, SF to its opponent. A TD record
                    ' never reaches the FGRESULT check, so a kick stored on it is not counted.
                    VisPAT2 = 2
                ElseIf Phase = "SF" Then
                    HomeTD = 2
                Else
                    ' Plays with no TD, 2P or SF marker score only through FGRESULT: XG is worth
                    ' 1, FG 3, and anything else, including XN, 0.
                    FGR = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGRESULT").InnerText.Trim()
                    If FGR = "XG" Then
                        VisPAT2 = 1
                    ElseIf FGR = "FG" Then
                        VisPAT2 = 3
                    Else
                        VisPAT2 = 0
                    End If

                End If

                ' The comparison is exact against the label text, so any POSSESSION that does not
                ' match lblHome.Text is treated as the visitor.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/POSSESSION").InnerText.Trim() = lblHome.Text Then
                    Section = VisPAT2
                    T = HomeTD
                Else
                    T = VisPAT2
                    Section = HomeTD
                End If
                ' Example: quarter "2", possession home, FGRESULT FG gives VisPAT2 = 3, then
                ' Section = 3 and T = 0, so H2SC rises by 3 and V2SC is unchanged.
                Quarter = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/QUARTER").InnerText.Trim()
                If Quarter = "1" Then
                    H1SC = H1SC + Section
                    V1SC = V1SC + T
                ElseIf Quarter = "2" Then
                    H2SC = H2SC + Section
                    V2SC = V2SC + T
                ElseIf Quarter = "3" Then
                    H3SC = H3SC + Section
                    V3SC = V3SC + T
                ElseIf Quarter = "4" Then
                    H4SC = H4SC + Section
                    V4SC = V4SC + T
                Else
                    ' Anything other than "1" to "4" lands here, including "5" or an empty
                    ' QUARTER.
                    HOT = HOT + Section
                    VOT = VOT + T
                End If
                ' All four are cleared so the next record starts from zero; each branch above sets
                ' only one of VisPAT2 and HomeTD, so the other would otherwise carry over.
                Section = 0
                T = 0
                VisPAT2 = 0
                HomeTD = 0
            Catch
                Exit Do
            End Try
        Loop

        HTOT = H1SC + H2SC + H3SC + H4SC + HOT
        VTOT = V1SC + V2SC + V3SC + V4SC + VOT
        ' The totals reflect only the records counted before the loop stopped, and they are shown
        ' before any HTML is built.
        lblVScore.Text = VTOT
        lblHScore.Text = HTOT


        ' The linescore rows below read these for the team names.
        VisitTeamS = lblVisit.Text
        HomeTeamS = lblHome.Text

        ' HTMLTable starts as Nothing; VB concatenation treats that as an empty string, so the
        ' first append yields just the tag.
        HTMLTable &= "<" + "table cellpadding='3' border='1' width='50%'>"

        HTMLTable &= "<tr><th>&nbsp;</th><th>&nbsp;1&nbsp;</th><th>&nbsp;2&nbsp;</th><th>&nbsp;3&nbsp;</th><th>&nbsp;4&nbsp;</th><th>&nbsp;OT&nbsp;</th><th>Total</th></tr></td></tr>" + vbCrLf

        ' Str leaves a leading space for non-negative numbers, so a score of 7 appears as " 7" in
        ' its cell. Each row is built as an array and joined with String.Concat before being
        ' stored back in HTMLTable.
        Dim DataX = New String() {HTMLTable, "<tr><td><b>" + VisitTeamS + "</b></td><td>", Str(V1SC), "</td><td>", Str(V2SC), "</td><td>", Str(V3SC), "</td><td>", Str(V4SC), "</td><td>", Str(VOT), "</td><td>", Str(VTOT), "</td></tr></td></tr>" + vbCrLf}
        HTMLTable = String.Concat(DataX)
        DataX = New String() {HTMLTable, "<tr><td><b>" + HomeTeamS + "</b></td><td>", Str(H1SC), "</td><td>", Str(H2SC), "</td><td>", Str(H3SC), "</td><td>", Str(H4SC), "</td><td>", Str(HOT), "</td><td>", Str(HTOT), "</td></tr></td></tr>" + vbCrLf}
        HTMLTable = String.Concat(DataX)
        HTMLTable &= "</table><p>"

        ' The second table has one column, with one row per quarter heading or scoring event, in
        ' record order.
        HTMLTable &= "<" + "table cellpadding='0' border='1' width='50%'>"
        ' Restarts the record index for a second pass over the same PLAYDATA list.
        I = 0
        Do
            I = I + 1
            Try
                ' LastQuarter starts at 0, so the first record gets a heading when its QUARTER has
                ' a nonzero numeric value. A heading is written for any record whose quarter
                ' differs from the previous one, scoring or not, so a quarter with plays but no
                ' points still gets a heading. Val turns non-numeric text such as "OT" into 0, so
                ' such a quarter gets a heading only when it follows a numbered one.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/QUARTER").InnerText.Trim()) <> LastQuarter Then
                    HTMLTable &= "<tr><th>Quarter " + xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/QUARTER").InnerText.Trim() + "  Scoring</th></tr>" + vbCrLf
                    LastQuarter = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/QUARTER").InnerText.Trim())
                End If
                ' Offensive touchdowns only (TURNOVER empty). The row names the team in
                ' possession, except for punt returns, which name the opponent. A play type not
                ' among R, D, P, S, M, L, K or U writes no row, even though the first pass counted
                ' its points.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FIRSTDOWN").InnerText.Trim() = "TD" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TURNOVER").InnerText.Trim() = "" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/POSSESSION").InnerText.Trim() = lblHome.Text Then
                        PlayType = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PLAYTYPE").InnerText.Trim()
                        ' R and D are written as runs by BALLCARRIER; P, S, M and L as passes
                        ' credited to RECEIVER with PASSER named.
                        If PlayType = "R" Or PlayType = "D" Then 'Run
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/BALLCARRIER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RUNRESULT").InnerText.Trim(), " Run ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf PlayType = "P" Or PlayType = "S" Or PlayType = "M" Or PlayType = "L" Then  'Pass
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RECEIVER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSRESULT").InnerText.Trim(), " Pass from ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf PlayType = "K" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KORETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KORETURNRESULT").InnerText.Trim(), " Kickoff Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf PlayType = "U" Then
                            ' A punt return touchdown is credited to the side opposite POSSESSION,
                            ' matching the first pass, where a recorded PUNTER sends the 6 points
                            ' to the opponent.
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblVisit.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PTRETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PTRETURNRESULT").InnerText.Trim(), " Punt Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        End If
                    Else
                        ' Mirror of the home branch with the team names swapped.
                        PlayType = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PLAYTYPE").InnerText.Trim()
                        If PlayType = "R" Or PlayType = "D" Then 'Run
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblVisit.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/BALLCARRIER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RUNRESULT").InnerText.Trim(), " Run ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf PlayType = "P" Or PlayType = "S" Or PlayType = "M" Or PlayType = "L" Then  'Pass
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblVisit.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RECEIVER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSRESULT").InnerText.Trim(), " Pass from ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf PlayType = "K" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblVisit.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KORETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KORETURNRESULT").InnerText.Trim(), " Kickoff Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf PlayType = "U" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PTRETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PTRETURNRESULT").InnerText.Trim(), " Punt Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)

                        End If
                    End If
                End If
                ' Interception (I) or fumble (F) return touchdowns are credited to the team not in
                ' possession, naming RETURNER and RETURNRESULT. A TD whose TURNOVER holds any
                ' other non-empty value matches neither this block nor the one above and gets no
                ' row.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FIRSTDOWN").InnerText.Trim() = "TD" AndAlso (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TURNOVER").InnerText.Trim() = "I" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TURNOVER").InnerText.Trim() = "F") Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/POSSESSION").InnerText.Trim() = lblVisit.Text Then
                        Trouble = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TURNOVER").InnerText.Trim()
                        If Trouble = "I" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNRESULT").InnerText.Trim(), " Interception Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf Trouble = "F" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNRESULT").InnerText.Trim(), " Fumble Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)

                        End If
                    Else
                        Trouble = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TURNOVER").InnerText.Trim()
                        If Trouble = "I" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblVisit.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNRESULT").InnerText.Trim(), " Interception Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf Trouble = "F" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblVisit.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RETURNRESULT").InnerText.Trim(), " Fumble Return ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)

                        End If
                    End If
                End If

                ' Safeties are credited to the opponent of the team in possession, as in the first
                ' pass.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FIRSTDOWN").InnerText.Trim() = "SF" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/POSSESSION").InnerText.Trim() = lblVisit.Text Then
                        ' If MATCHUPDEFENSE has a nonzero numeric value, the defender is named as
                        ' the tackler. Otherwise, for example when it is empty and Val gives 0,
                        ' the player in MATCHUPOFFENSE is named as tackled.
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/MATCHUPDEFENSE").InnerText.Trim()) <> 0 Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/MATCHUPDEFENSE").InnerText.Trim()), " Makes tackle in end zone for a safety ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        Else
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/MATCHUPOFFENSE").InnerText.Trim()), " Tackled in end zone for a safety ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        End If

                    Else
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/MATCHUPDEFENSE").InnerText.Trim()) <> 0 Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp&nbsp;", Trim(lblVisit.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/MATCHUPDEFENSE").InnerText.Trim()), " Makes tackle in end zone for a safety ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        Else
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp&nbsp;", Trim(lblVisit.Text), " ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/MATCHUPOFFENSE").InnerText.Trim()), " Tackled in end zone for a safety ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        End If

                    End If
                End If

                ' Two-point rows carry no team name or time and are indented in parentheses, so
                ' they read as a note under the preceding touchdown row. Any play type other than
                ' R or D is written as a pass.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FIRSTDOWN").InnerText.Trim() = "2P" Then  'Two Point Conversion on a Run or Pass that is good.
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PLAYTYPE").InnerText.Trim() = "R" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PLAYTYPE").InnerText.Trim() = "D" Then
                        HTMLTable &= "<tr><td>&nbsp&nbsp;    (" + PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/BALLCARRIER").InnerText.Trim()) + " Two-Point conversion on Run)</td></tr>" + vbCrLf
                    Else
                        DataX = New String() {HTMLTable, "<tr><td>&nbsp&nbsp;    (", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RECEIVER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSRESULT").InnerText.Trim(), " Pass from ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSER").InnerText.Trim()), " )</td></tr>" + vbCrLf}
                        HTMLTable = String.Concat(DataX)
                    End If

                End If

                ' Same layout with "failed" added; 2N is not one of the markers the first pass
                ' scores.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FIRSTDOWN").InnerText.Trim() = "2N" Then  'Two Point Conversion on a Run or Pass that is no good.
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PLAYTYPE").InnerText.Trim() = "R" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PLAYTYPE").InnerText.Trim() = "D" Then
                        HTMLTable &= "<tr><td>&nbsp&nbsp;    (" + PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/BALLCARRIER").InnerText.Trim()) + " Two-Point conversion on Run failed)</td></tr>" + vbCrLf
                    Else
                        DataX = New String() {HTMLTable, "<tr><td>&nbsp&nbsp;    (", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/RECEIVER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSRESULT").InnerText.Trim(), " Pass from ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/PASSER").InnerText.Trim()), " failed)</td></tr>" + vbCrLf}
                        HTMLTable = String.Concat(DataX)
                    End If

                End If

                ' This check runs on every record, including TD records, so a kick stored on a
                ' touchdown record is listed here even though the first pass did not count it.
                ' Credit follows POSSESSION directly.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGRESULT").InnerText.Trim() = "FG" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGRESULT").InnerText.Trim() = "XG" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGRESULT").InnerText.Trim() = "XN" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/POSSESSION").InnerText.Trim() = lblHome.Text Then
                        ST = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGRESULT").InnerText.Trim()
                        ' FG gets its own row with FGDISTANCE and time; XG and XN become
                        ' parenthesised extra-point notes under the preceding touchdown.
                        If ST = "FG" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblHome.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KICKER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGDISTANCE").InnerText.Trim(), " Field Goal ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf ST = "XG" Then
                            HTMLTable &= "<tr><td>&nbsp;&nbsp;     (" + PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KICKER").InnerText.Trim()) + " Kick)</td></tr>" + vbCrLf
                        ElseIf ST = "XN" Then
                            HTMLTable &= "<tr><td>&nbsp;&nbsp;     (" + PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KICKER").InnerText.Trim()) + " Kick failed)</td></tr>" + vbCrLf
                        End If
                    Else
                        ST = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGRESULT").InnerText.Trim()
                        If ST = "FG" Then
                            DataX = New String() {HTMLTable, "<tr><td>&nbsp;", Trim(lblVisit.Text), "  ", PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KICKER").InnerText.Trim()), " ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/FGDISTANCE").InnerText.Trim(), " Field Goal ", xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/TIME").InnerText.Trim(), "</td></tr>" + vbCrLf}
                            HTMLTable = String.Concat(DataX)
                        ElseIf ST = "XG" Then
                            HTMLTable &= "<tr><td>&nbsp&nbsp;     (" + PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KICKER").InnerText.Trim()) + " Kick)</td></tr>" + vbCrLf
                        ElseIf ST = "XN" Then
                            HTMLTable &= "<tr><td>&nbsp&nbsp;     (" + PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & I & "]/KICKER").InnerText.Trim()) + " Kick failed)</td></tr>" + vbCrLf
                        End If
                    End If
                End If
            Catch
                ' As in the first pass, any missing element ends the listing. Rows already
                ' appended for the failing record, such as a quarter heading, stay in the output.
                Exit Do
            End Try

        Loop
        HTMLTable &= "</table><p></td></tr>" + vbCrLf
        ' The summary is appended, not assigned, so any existing text in txtStats is kept.
        txtStats.Text &= HTMLTable
        ' Restores the cursor that was set to WaitCursor on entry.
        Me.Cursor = Cursors.Default
    End Sub

End Class
