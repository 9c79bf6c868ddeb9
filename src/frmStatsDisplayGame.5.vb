' Shows one game's statistics as text and prepares them for printing. Menu handlers either call a
' breakdown routine that writes into txtStats, or, for the play log, read every PLAYDATA node of
' xmlStats into a fixed-width table shown in the wider txtStats2. Whichever text box is visible
' sets the print font, the page orientation and the text to print, so printing follows the last
' view chosen. The form-level PrintPageSettings, PrintFont and StringToPrint carry the
' PrintDocument state: CreateDocument fills them and PrintPage uses up StringToPrint one page at a
' time.
Imports System.Xml
Imports System.Drawing.Printing
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each single-section handler clears txtStats before its routine runs, so only that section
    ''' shows; the game report handler instead clears once for several sections.
    ''' </summary>
    Private Sub mnuRushing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRushing.Click
        txtStats.Text = ""
        BrkRunningX()
    End Sub

    Private Sub mnuReceiving_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReceiving.Click
        txtStats.Text = ""
        BrkReceivingX()
    End Sub

    Private Sub mnuPassing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPassing.Click
        txtStats.Text = ""
        BrkPassingX()
    End Sub

    Private Sub mnuPunting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPunting.Click
        txtStats.Text = ""
        BrkPuntingX()
    End Sub

    Private Sub mnuKicking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKicking.Click
        txtStats.Text = ""
        BrkKickerX()
    End Sub

    Private Sub mnuReturns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReturns.Click
        txtStats.Text = ""
        BrkReturnsX()

    End Sub

    Private Sub mnuPlayCalls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlayCalls.Click
        txtStats.Text = ""
        BrkPlayCallsX()
    End Sub

    Private Sub mnuMatchupsOffense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMatchupsOffense.Click
        txtStats.Text = ""
        BrkOffenseX()
    End Sub

    Private Sub mnuMatchupsDefense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMatchupsDefense.Click
        txtStats.Text = ""
        BrkDefenseX()
    End Sub

    ''' <summary>
    ''' Both boxes are cleared because StatsLogX appends its table to txtStats2.Text, and a second
    ''' click would otherwise show the log twice.
    ''' </summary>
    Private Sub mnuStatsLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatsLog.Click
        txtStats.Text = ""
        txtStats2.Text = ""

        StatsLogX()

    End Sub
    ''' <summary>
    ''' The loop has no exit test: plays are read by 1-based XPath index intX until SelectSingleNode
    ''' returns Nothing and .InnerText throws, which the Catch treats as the end of the data. A play
    ''' that lacks any element read here also ends the log at that play.
    ''' </summary>
    Sub StatsLogX()
        Dim intX As Integer
        Dim intYardline As Integer
        ' Slots 1 to 23 hold the fields of the current play and are overwritten on every pass.
        Dim strXXX(100) As String
        Dim strX As String

        Me.Cursor = Cursors.WaitCursor
        ' Switching to txtStats2 also makes the print and page-setup code choose the landscape,
        ' 8-point layout.
        txtStats.Visible = False
        txtStats2.Visible = True
        ' The header's spacing matches the column widths passed to Space when each row is built.
        strX = "Q  Pos   Time  YL      Down ToGo Type  Play# Runner    Passer    Receiver  Kicker    Returner  Ret   Yards  TO  FD  FG  Pen  MatchO  MatchD  RN" & vbNewLine
        Do While True

            Try
                intX = intX + 1
                strXXX(1) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/QUARTER").InnerText.Trim


                strXXX(2) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/TIME").InnerText.Trim

                ' The text is compared numerically. Below 50 is shown with the home initials as
                ' is; above 50 becomes the distance from the other goal line, so 70 gives 50 - |70
                ' - 50| = 30, and Str's leading space gives e.g. "VIS  30". Exactly 50 shows
                ' "Midfld".
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/YARDLINE").InnerText.Trim < 50 Then
                    strXXX(3) = (xmlStats.SelectSingleNode("/STATSDATA/HOMEINITIALS").InnerText.Trim & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/YARDLINE").InnerText.Trim)
                ElseIf xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/YARDLINE").InnerText.Trim > 50 Then
                    strXXX(3) = (xmlStats.SelectSingleNode("/STATSDATA/VISITINITIALS").InnerText.Trim & " " & Str(50 - Math.Abs(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/YARDLINE").InnerText.Trim - 50))))
                ElseIf xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/YARDLINE").InnerText.Trim = 50 Then
                    strXXX(3) = "Midfld"
                End If
                ' Cutting to 7 characters leaves at least one space in the 8-wide YL column.
                strXXX(3) = Mid(strXXX(3), 1, 7)

                strXXX(4) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/DOWN").InnerText.Trim

                strXXX(5) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/TOGO").InnerText.Trim

                ' The Yards value starts as the run result, else the pass result, and later steps
                ' overwrite it: a kickoff return blanks it, a punt return sets the punt result, a
                ' passer sets the pass result and a field goal sets its distance. The last
                ' assignment wins.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RUNRESULT").InnerText.Trim <> "" Then
                    strXXX(6) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RUNRESULT").InnerText.Trim)
                ElseIf xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PASSRESULT").InnerText.Trim <> "" Then
                    strXXX(6) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PASSRESULT").InnerText.Trim)
                Else
                    strXXX(6) = ""
                End If


                ' Any possession text other than HOMETEAMS is shown as the visitor.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/POSSESSION").InnerText.Trim = xmlStats.SelectSingleNode("/STATSDATA/HOMETEAMS").InnerText.Trim Then
                    strXXX(7) = (xmlStats.SelectSingleNode("/STATSDATA/HOMEINITIALS").InnerText.Trim)
                Else
                    strXXX(7) = (xmlStats.SelectSingleNode("/STATSDATA/VISITINITIALS").InnerText.Trim)
                End If

                strXXX(8) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/TURNOVER").InnerText.Trim

                strXXX(9) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/FIRSTDOWN").InnerText.Trim

                strXXX(10) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PLAYTYPE").InnerText.Trim


                ' intYardline is reused here as a player number; resetting it to 0 makes a blank
                ' or zero element look up PlayerNames(0) instead of the previous player's number.
                intYardline = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/BALLCARRIER").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/BALLCARRIER").InnerText.Trim)
                End If
                strXXX(11) = Mid(PlayerNames(intYardline), 1, 7)


                intYardline = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RECEIVER").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RECEIVER").InnerText.Trim)
                End If
                strXXX(12) = Mid(PlayerNames(intYardline), 1, 7)

                intYardline = 0
                ' Only one kind of return is shown, checked as kickoff, then punt, then general.
                ' The kickoff test looks for non-blank text rather than a nonzero value, so a
                ' returner of "0" still takes this branch, gets an empty name and blanks Yards.
                If Trim(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/KORETURNER").InnerText.Trim) <> "" Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/KORETURNER").InnerText.Trim)
                    If intYardline <> 0 Then
                        strXXX(13) = Mid(PlayerNames(intYardline), 1, 7)
                    Else
                        strXXX(13) = ""
                    End If
                    intYardline = 0
                    strXXX(14) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/KORETURNRESULT").InnerText.Trim
                    strXXX(6) = ""
                ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PTRETURNER").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PTRETURNER").InnerText.Trim)
                    strXXX(13) = Mid(PlayerNames(intYardline), 1, 7)
                    intYardline = 0
                    strXXX(14) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PTRETURNRESULT").InnerText.Trim
                    strXXX(6) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PUNTRESULT").InnerText.Trim
                ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RETURNER").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RETURNER").InnerText.Trim)
                    strXXX(13) = Mid(PlayerNames(intYardline), 1, 7)
                    intYardline = 0
                    strXXX(14) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RETURNRESULT").InnerText.Trim
                Else
                    ' With no returner, the name comes from PlayerNames(0) and the return column
                    ' is empty.
                    intYardline = 0
                    strXXX(13) = Mid(PlayerNames(intYardline), 1, 7)
                    strXXX(14) = ""
                End If


                ' A nonzero passer puts PASSRESULT in Yards, replacing whatever the return
                ' branches set.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PASSER").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PASSER").InnerText.Trim)
                    strXXX(15) = Mid(PlayerNames(intYardline), 1, 7)
                    strXXX(6) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PASSRESULT").InnerText.Trim
                Else
                    strXXX(15) = ""
                End If

                intYardline = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/KICKER").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/KICKER").InnerText.Trim)
                End If
                ' The punter is checked after the kicker, so a nonzero punter wins when both are
                ' set.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PUNTER").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PUNTER").InnerText.Trim)
                End If
                strXXX(16) = Mid(PlayerNames(intYardline), 1, 7)


                intYardline = 0
                strXXX(17) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PENALTYRESULT").InnerText.Trim


                strXXX(18) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/FGRESULT").InnerText.Trim

                ' Any non-blank field-goal result makes its distance the Yards value.
                If strXXX(18).Trim <> "" Then
                    strXXX(6) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/FGDISTANCE").InnerText.Trim
                End If


                intYardline = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/MATCHUPOFFENSE").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/MATCHUPOFFENSE").InnerText.Trim)
                End If
                strXXX(19) = Mid(PlayerNames(intYardline), 1, 7)

                ' A star marks the matchup player whose number equals MATCHUPWINNER. Because And
                ' evaluates both sides, MATCHUPWINNER must exist even when no offensive player is
                ' set, or the loop ends.
                If intYardline <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/MATCHUPWINNER").InnerText.Trim) = intYardline Then
                    strXXX(19) = "*" & strXXX(19)
                End If


                intYardline = 0
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/MATCHUPDEFENSE").InnerText.Trim) <> 0 Then
                    intYardline = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/MATCHUPDEFENSE").InnerText.Trim)
                End If
                strXXX(20) = Mid(PlayerNames(intYardline), 1, 7)

                If intYardline <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/MATCHUPWINNER").InnerText.Trim) = intYardline Then
                    strXXX(20) = "*" & strXXX(20)
                End If

                strXXX(21) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/PLAY").InnerText.Trim

                strXXX(22) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/RESULTNUMBER").InnerText.Trim


                strXXX(23) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & intX & "]/DEFPLAYER").InnerText.Trim


                ' Each field is padded to a fixed width with Space(width - Len). The columns run
                ' quarter, possession, time, yardline and onward, not in slot order. Summing the
                ' widths gives rows about 148 characters wide.
                strX = strX & strXXX(1) & Space(3 - Len(strXXX(1)))
                strX = strX & strXXX(7) & Space(6 - Len(strXXX(7)))
                strX = strX & strXXX(2) & Space(6 - Len(strXXX(2)))
                strX = strX & strXXX(3) & Space(8 - Len(strXXX(3)))
                strX = strX & strXXX(4) & Space(5 - Len(strXXX(4)))
                strX = strX & strXXX(5) & Space(5 - Len(strXXX(5)))
                strX = strX & strXXX(10) & Space(5 - Len(strXXX(10)))
                strX = strX & strXXX(21) & Space(7 - Len(strXXX(21)))
                strX = strX & strXXX(11) & Space(10 - Len(strXXX(11)))
                strX = strX & strXXX(15) & Space(10 - Len(strXXX(15)))
                strX = strX & strXXX(12) & Space(10 - Len(strXXX(12)))
                strX = strX & strXXX(16) & Space(10 - Len(strXXX(16)))
                strX = strX & strXXX(13) & Space(10 - Len(strXXX(13)))
                strX = strX & strXXX(14) & Space(7 - Len(strXXX(14)))
                strX = strX & strXXX(6) & Space(6 - Len(strXXX(6)))

                strX = strX & strXXX(8) & Space(4 - Len(strXXX(8)))
                strX = strX & strXXX(9) & Space(4 - Len(strXXX(9)))

                strX = strX & strXXX(18) & Space(4 - Len(strXXX(18)))
                strX = strX & strXXX(17) & Space(4 - Len(strXXX(17)))

                strX = strX & strXXX(19) & Space(10 - Len(strXXX(19)))
                strX = strX & strXXX(20) & Space(10 - Len(strXXX(20)))

                ' RN is RESULTNUMBER, and the newline ends the row.
                strX = strX & strXXX(22) & Space(4 - Len(strXXX(22))) & vbNewLine

            Catch
                Exit Do
            End Try

        Loop


        ' The finished table is assigned once after the loop, so the text box is updated a single
        ' time.
        txtStats2.Text = txtStats2.Text + strX
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

        ' This menu prints through WebBrowser1's own print dialog, not through PrintDocument1.
        WebBrowser1.ShowPrintDialog()

    End Sub
    ''' <summary>
    ''' Margins are set in hundredths of an inch. Courier New is monospaced, which keeps the padded
    ''' columns aligned. The visible box decides the layout: portrait at 10 points for txtStats, or
    ''' landscape at 8 points for the wide log rows.
    ''' </summary>
    Private Sub CreateDocument()
        PrintPageSettings.Margins.Left = 25
        PrintPageSettings.Margins.Top = 25
        PrintPageSettings.Margins.Bottom = 50
        PrintPageSettings.Margins.Right = 25
        Try

            Me.PrintDocument1.DefaultPageSettings = PrintPageSettings
            If txtStats.Visible = True Then
                PrintFont = New Font("Courier New", 10)
                PrintPageSettings.Landscape = False
                ' The printed text starts with a "visitor vs. home" title and a blank line before
                ' the statistics.
                StringToPrint = txtVisitor.Text & " vs. " & txtHome.Text & vbNewLine & vbNewLine & txtStats.Text
            Else
                PrintFont = New Font("Courier New", 8)
                PrintPageSettings.Landscape = True
                StringToPrint = txtVisitor.Text & " vs. " & txtHome.Text & vbNewLine & vbNewLine & txtStats2.Text
            End If
            PrintDialog1.Document = PrintDocument1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' PrintDocument raises this once per page. Each call prints as much of StringToPrint as fits
    ''' inside the margins and keeps the rest for the next call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim mCount As Integer, mLines As Integer
        Dim format As New StringFormat

        Dim rectPrintingBounds As New RectangleF(e.MarginBounds.Left, _
                                                 e.MarginBounds.Top, _
                                                 e.MarginBounds.Width, _
                                                 e.MarginBounds.Height)
        ' The measuring area is one line shorter than the margin box, so every character counted
        ' in mCount fits when drawn into the full rectangle.
        Dim sizeMeasurementArea As New SizeF(e.MarginBounds.Width, _
                                             e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))
        ' Word trimming makes the measured count stop at a word boundary, so a page ends on a
        ' whole word.
        format.Trimming = StringTrimming.Word
        e.Graphics.MeasureString(StringToPrint, PrintFont, sizeMeasurementArea, format, mCount, mLines)
        Dim strPage As String = StringToPrint.Substring(0, mCount)

        e.Graphics.DrawString(strPage, PrintFont, Brushes.Black, _
                               rectPrintingBounds, format)
        ' Setting HasMorePages to True makes PrintDocument raise PrintPage again with the text
        ' that is left.
        If mCount < StringToPrint.Length Then
            StringToPrint = StringToPrint.Substring(mCount)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' After the last page, StringToPrint is refilled from the visible box without the
            ' title, so a later print job has text to use.
            If txtStats.Visible = True Then
                StringToPrint = txtStats.Text
            Else
                StringToPrint = txtStats2.Text

            End If
        End If
    End Sub

    ''' <summary>
    ''' Page setup edits the same PrintPageSettings object used for printing. Margins and
    ''' orientation are first preset to match the visible view.
    ''' </summary>
    Private Sub mnuPrintSetup_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click

        PrintPageSettings.Margins.Left = 25
        PrintPageSettings.Margins.Top = 25
        PrintPageSettings.Margins.Bottom = 50
        PrintPageSettings.Margins.Right = 25


        If txtStats.Visible = True Then
            PrintPageSettings.Landscape = False
        Else
            PrintPageSettings.Landscape = True
        End If

        Try
            PageSetupDialog1.PageSettings = PrintPageSettings

            PageSetupDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' txtStats is cleared only once and the team totals and all the breakdowns then run in a fixed
    ''' order, so this order sets the section order of the combined report.
    ''' </summary>
    Private Sub mnuGameReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameReport.Click
        Me.Cursor = Cursors.WaitCursor

        Me.txtStats.Text = ""
        TeamStatsX()
        BrkPassingX()
        BrkRunningX()
        BrkReceivingX()
        BrkKickerX()
        BrkPuntingX()
        BrkReturnsX()
        BrkOffenseX()
        BrkDefenseX()
        BrkPlayCallsX()
        Me.Cursor = Cursors.Default

    End Sub

End Class
