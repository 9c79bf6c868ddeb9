Imports System.Math
Imports System.Xml
Imports System.IO

Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    Sub BrkDownDistanceX(ByVal x As Short)
        'Break up the play calling by distance....
        'Keep track of Down/Distance at 1st down, 7 or less go, 4 or 3 down >2 go, 4 or 3 down <=2 go, and 4 or 3 down >4 go

        Dim IntendDistance As Short
        Dim i As Short
        ' Rows are the down/distance groups 1-6 and columns are play types 1-5. Index 0 of each
        ' dimension is never printed.
        Dim IntendArray(6, 5), IntendYArray(6, 5), IntendCArray(6, 5) As Short
        Dim Team2Use, ResultStr1, ResultStr2, ResultStr3 As String

        Me.Cursor = Cursors.WaitCursor
        Me.txtStats.Visible = True
        Me.txtStats2.Visible = False

        ' 1 selects the visitor. Any other value selects the home team.
        If x = 1 Then     'Visiting
            Team2Use = xmlStats.SelectSingleNode("/STATSDATA/VISITTEAMS").InnerText.Trim
        Else     'Home
            Team2Use = xmlStats.SelectSingleNode("/STATSDATA/HOMETEAMS").InnerText.Trim
        End If

        i = 0
        ' Runs until a PLAYDATA lookup returns Nothing and the NullReferenceException ends the
        ' loop. Any other exception also ends it quietly, so later plays are not tallied.
        Do          'Run through the plays until none are left
            Try
                i += 1
                'Determine the down/distance group this play belongs to
                Select Case Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DOWN").InnerText.Trim)
                    Case 1          '1st down
                        IntendDistance = 1
                    Case 2          '2nd down
                        IntendDistance = 2
                        ' For example, 2nd and 8 goes to group 3 and 2nd and 7 stays in group 2.
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/TOGO").InnerText.Trim) > 7 Then
                            IntendDistance = 3      'If going over 7 on 2nd down call it long
                        End If
                    ' 4th down is grouped with 3rd down.
                    Case 3, 4             '3rd down
                        IntendDistance = 4
                        ' TOGO of 1-2 gives group 5, 5 or more gives group 6, and 3-4 stays in
                        ' group 4. For example, 3rd and 3 is group 4.
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/TOGO").InnerText.Trim) <= 2 Then     'if going 1 or 2 yrds want to know these plays
                            IntendDistance = 5
                        End If
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/TOGO").InnerText.Trim) > 4 Then     'if going 5 or more yrds want to know these plays
                            IntendDistance = 6
                        End If
                    Case Else       'no down, tallied in the unprinted row 0
                        IntendDistance = 0
                End Select
                ' Only plays by the chosen team are tallied, and plays whose PLAY is "998" are
                ' skipped.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/POSSESSION").InnerText.Trim = Team2Use And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim <> "998" Then
                    'Tally plays and yardage by play type
                    Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAYTYPE").InnerText.Trim
                        Case "R"      'run
                            IntendArray(IntendDistance, 1) += 1
                            IntendYArray(IntendDistance, 1) += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RUNRESULT").InnerText.Trim)            'keep track of intended yrds by separate array
                        Case "D"      'draw
                            IntendArray(IntendDistance, 2) += 1
                            IntendYArray(IntendDistance, 2) += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RUNRESULT").InnerText.Trim)            'keep track of intended yrds by separate array
                        Case "S"      'short pass
                            ResultStr1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                            Select Case ResultStr1
                                ' Sacks and empty results add neither an attempt nor yards.
                                Case "sak"      'dont count sak as attempt
                                Case "inc"
                                    IntendArray(IntendDistance, 3) += 1
                                Case "blk"      'blocked
                                    IntendArray(IntendDistance, 3) += 1
                                Case "int"      'interception
                                    IntendArray(IntendDistance, 3) += 1
                                Case ""         'no result
                                Case Else       'other
                                    IntendArray(IntendDistance, 3) += 1
                                    ' Here PASSRESULT holds the yardage. Val returns 0 for text
                                    ' without a leading number.
                                    IntendYArray(IntendDistance, 3) += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)            'keep track of intended yrds by separate array
                                    IntendCArray(IntendDistance, 3) += 1            'keep track of completions by separate array
                            End Select
                        Case "M"      'medium pass
                            ResultStr2 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                            Select Case ResultStr2
                                Case "sak"      'dont count sak as attempt
                                Case "inc"
                                    IntendArray(IntendDistance, 4) += 1
                                Case "blk"      'blocked
                                    IntendArray(IntendDistance, 4) += 1
                                Case "int"      'interception
                                    IntendArray(IntendDistance, 4) += 1
                                Case ""         'no result
                                Case Else       'other
                                    IntendArray(IntendDistance, 4) += 1
                                    IntendYArray(IntendDistance, 4) += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)            'keep track of intended yrds by separate array
                                    IntendCArray(IntendDistance, 4) += 1            'keep track of completions by separate array
                            End Select
                        Case "L"      'long pass
                            ResultStr3 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                            Select Case ResultStr3
                                Case "sak"      'dont count sak as attempt
                                Case "inc"
                                    IntendArray(IntendDistance, 5) += 1
                                Case "blk"      'blocked
                                    IntendArray(IntendDistance, 5) += 1
                                Case "int"      'interception
                                    IntendArray(IntendDistance, 5) += 1
                                Case ""         'no result
                                Case Else       'other
                                    IntendArray(IntendDistance, 5) += 1
                                    IntendYArray(IntendDistance, 5) += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)            'keep track of intended yrds by separate array
                                    IntendCArray(IntendDistance, 5) += 1            'keep track of completions by separate array
                            End Select
                    End Select
                End If
            Catch ex As Exception
                Exit Do
            End Try
        Loop

        ' Appends rather than replaces, so both teams' breakdowns can stack up. The caller is
        ' responsible for clearing txtStats.
        Me.txtStats.Text &= Team2Use & " Play Call Breakdown" & vbCrLf
        For J As Short = 1 To 6
            Select Case J
                Case 1
                    Me.txtStats.Text &= "  1st Down (all distances)" & vbCrLf
                Case 2
                    Me.txtStats.Text &= "  2nd Down and <=7" & vbCrLf
                Case 3
                    Me.txtStats.Text &= "  2nd Down and Long" & vbCrLf
                Case 4
                    Me.txtStats.Text &= "  3rd Down and Medium" & vbCrLf
                Case 5
                    Me.txtStats.Text &= "  3rd Down and Short" & vbCrLf
                Case 6
                    Me.txtStats.Text &= "  3rd Down and Long" & vbCrLf
            End Select
            For K As Short = 1 To 5
                Select Case K
                    Case 1
                        Me.txtStats.Text &= "    Runs        " & IntendArray(J, 1).ToString & "   " & IntendYArray(J, 1).ToString & vbCrLf
                    Case 2
                        Me.txtStats.Text &= "    Draws       " & IntendArray(J, 2).ToString & "   " & IntendYArray(J, 2).ToString & vbCrLf
                    Case 3
                        ' Pass lines read attempts/completions, then yards.
                        Me.txtStats.Text &= "    Short Pass  " & IntendArray(J, 3).ToString & "/" & IntendCArray(J, 3).ToString & "   " & IntendYArray(J, 3).ToString & vbCrLf
                    Case 4
                        Me.txtStats.Text &= "    Medium Pass " & IntendArray(J, 4).ToString & "/" & IntendCArray(J, 4).ToString & "   " & IntendYArray(J, 4).ToString & vbCrLf
                    Case 5
                        Me.txtStats.Text &= "    Long Pass   " & IntendArray(J, 5).ToString & "/" & IntendCArray(J, 5).ToString & "   " & IntendYArray(J, 5).ToString & vbCrLf
                End Select
            Next
        Next
        Me.txtStats.Text &= vbCrLf

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuInjuries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInjuries.Click
        Me.txtStats2.Visible = False
        Me.txtStats.Visible = True
        Me.txtStats.Text = "INJURIES..." & vbCrLf & vbCrLf

        ' Slots 1-100 are the visitor's players and 101-200 are the home team's. PlayerNames must
        ' reach index 200.
        For x As Short = 1 To 200
            If x = 1 Then
                txtStats.Text &= txtVisitor.Text & vbCrLf
            End If
            If x = 101 Then
                txtStats.Text &= vbCrLf & vbCrLf & txtHome.Text & vbCrLf
            End If
            ' Codes N and U, and any code not listed, print nothing.
            Select Case GlobalBritero.PlayerStatus(x)
                Case "N"        '"Normal",
                Case "U"        '"Rested",
                Case "R"        '"Dinged (temp)",
                    txtStats.Text &= PlayerNames(x) & " got dinged and needs to sit out for a play." & vbCrLf
                Case "Q"        '"Treated on sidelines (temp)",
                    txtStats.Text &= PlayerNames(x) & " is being treated on the sideline.  He might come back later." & vbCrLf
                Case "B", "C", "D", "E", "F", "I", "J", "K", "L"
                    txtStats.Text &= PlayerNames(x) & " needs to sit out for a few plays." & vbCrLf        '  these injuries call for temp. treatments.
                Case "H"        '"Noticable Bruise",
                    txtStats.Text &= PlayerNames(x) & " may come back after the half." & vbCrLf
                Case "G"        '"Injured for this game",
                    txtStats.Text &= PlayerNames(x) & " is out for this game." & vbCrLf
                Case "1", "2", "3", "4", "5", "S"                  '  these (serious) injuries are for reduced play
                    txtStats.Text &= PlayerNames(x) & " is seriously injured and may miss several games." & vbCrLf
            End Select
        Next
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        ' The document is rebuilt before every preview so it matches the current stats.
        CreateDocument()
        Me.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub tbBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnExit.Click
        ' Toolbar buttons route through the menu items so each action has one handler.
        Me.mnuExit.PerformClick()
    End Sub

    Private Sub tbBtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnPrint.Click
        Me.mnuPrint.PerformClick()
    End Sub

    Private Sub tbBtnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnPrintPreview.Click
        Me.mnuPrintPreview.PerformClick()
    End Sub

    Private Sub tbBtnBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBtnBox.Click
        'Call routine to gather stuff and put in HTML (goto new page view) form!
        If StatsFile = "" Then Exit Sub         'No Stats file loaded
        Application.DoEvents()
        Me.lblInfo.Text = "Creating HTML Box Score from file " & StatsFile
        Me.Cursor = Cursors.WaitCursor

        ' Scoring is gathered before the header because the later sections rely on it.
        ScoringX()      'Get all the scoring for the box score later on...

        ' HTMLHeader clears txtStats itself before returning the page head.
        txtStats.Text = HTMLHeader(lblVisit.Text.Trim & " " & lblVScore.Text & " vs. " & lblHome.Text.Trim & " " & lblHScore.Text)

        ' Nine increments follow, counting the reset below, so the value ends exactly at 10.
        ' Setting Value above Maximum throws, so adding a step means raising Maximum.
        ProgressBar1.Maximum = 10       'after totals and passing, etc - about 8 other items
        ProgressBar1.Value = 0
        HTMLTeamStatsX()        'Totals for both teams in one table
        ProgressBar1.Value += 1
        HTMLBrkPassingX()       'Both teams Passing totals in one table
        ProgressBar1.Value += 1
        HTMLBrkRunningX()       'Both teams Running totals in one table
        ProgressBar1.Value += 1
        HTMLBrkReceivingX()       'Both teams Receiving totals in one table
        ProgressBar1.Value += 1
        HTMLBrkPuntingX()        'Both teams Punting totals in one table
        ProgressBar1.Value += 1
        HTMLBrkKickerX()        'Both teams Kicking totals in one table
        ProgressBar1.Value += 1
        HTMLBrkReturnsX()        'Both teams Returns(KO, PR, Int) totals in one table
        ProgressBar1.Value += 1
        HTMLBrkDefenseX()        'Both teams Defensive stats in one table
        ProgressBar1.Value += 1
        HTMLBrkOffenseX()       'Both teams Offensive line stats in one table
        ' Forces the value back to 8, so the offensive line step adds no progress.
        ProgressBar1.Maximum = 10 : ProgressBar1.Value = 8
        ProgressBar1.Value += 1
        HTMLBrkInjuriesX()       'injury report
        ProgressBar1.Value += 1
        ' HTMLFooter has no Return, so this assignment empties txtStats. The page text survives
        ' only because HTMLFooter copied it into txtStats2 first.
        txtStats.Text = HTMLFooter(txtStats.Text, lblInfo.Text)         'Draw the form up with the text box filled up
        ' Restores the full HTML page from txtStats2. This must come after HTMLFooter, which fills
        ' txtStats2.
        txtStats.Text = txtStats2.Text

        Me.Cursor = Cursors.Default
        ProgressBar1.Value = 0
        Me.lblInfo.Text = ""
    End Sub

    Private Function HTMLHeader(ByVal x As String) As String
        'Create HTML Header based on passed string x
        Dim ReturnStr As String
        ' Clearing here means any earlier text in txtStats is discarded when a box score starts.
        txtStats.Text = ""
        ReturnStr = "<html>" & vbCrLf
        ReturnStr &= "<head><title>" & x.Trim & "</title>" & vbCrLf
        ' Team colour is stored as a Win32 COLORREF. txtStats2's BackColor is set on the way to
        ' converting it to an HTML colour string.
        txtStats2.BackColor = System.Drawing.ColorTranslator.FromWin32(TeamBritero.Team.Kolor)
        ReturnStr &= "<font color='" & System.Drawing.ColorTranslator.ToHtml(txtStats2.BackColor) & "'>"
        ReturnStr &= "<h2>" & x.Trim & "</h2></font>"
        ' The relative href resolves against the folder of tmp.htm, which is the application
        ' startup folder.
        ReturnStr &= "<link rel=""stylesheet"" title=""RENMEFEN FB StyleSheet"" type=""text/css"" href=""FBStyleSheet.CSS"">" & vbCrLf
        ReturnStr &= "</head>" & vbCrLf
        ReturnStr &= "<body>"
        Return ReturnStr
    End Function

    Private Function HTMLFooter(ByVal MainText As String, ByVal MainLabel As String)
        Dim ReturnStr As String
        Dim FileNum As Short

        ReturnStr = MainText
        ReturnStr &= "</body>" & vbCrLf
        ReturnStr &= "</html>" & vbCrLf
        txtStats.Text = ReturnStr
        txtStats2.Text = txtStats.Text

        'Make temp file, tmp.htm and load it up web page style box
        FileNum = FreeFile()
        ' Output mode replaces any earlier tmp.htm, so only the latest box score is kept.
        FileOpen(FileNum, Application.StartupPath & "\tmp.htm", OpenMode.Output, OpenAccess.Write)      'make new file
        ' Print writes the text without adding a trailing line break.
        Print(FileNum, txtStats.Text)
        FileClose(FileNum)

        ' The browser shows the saved file, not the text in txtStats.
        WebBrowser1.Navigate(Application.StartupPath & "\tmp.htm")
        WebBrowser1.BringToFront()
    End Function

    Private Function MakeTableHeader(ByVal x As String) As String
        ' x is inserted as is, so any markup it contains is kept.
        MakeTableHeader = "<th>" & x & "</th>"
    End Function

    Private Function MakeTableData(ByVal x As String) As String
        MakeTableData = "<td>" & x & "</td>"
    End Function
End Class
