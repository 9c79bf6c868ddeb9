' Builds plain-text game reports from the play-by-play XML in xmlStats and shows them in txtStats,
' hiding txtStats2. Each routine walks the PLAYDATA nodes by 1-based XPath index and treats the
' first failed lookup or conversion as the end of the data, so a malformed record also stops the
' scan at that point. A team is identified by comparing a play's POSSESSION text with txtHome or
' txtVisitor. mnuStacks_Click replaces the box's text, BrkPlayCallsX appends to whatever is
' already there, and mnuDownDistance_Click clears the box before calling BrkDownDistanceX twice.
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Produces two tallies in one pass each over the plays: how often each defensive value occurs,
    ''' then how often the offensive or defensive side won the matchup for each team.
    ''' </summary>
    Private Sub mnuStacks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStacks.Click
        Dim i As Short
        ' DefVal has slots 0 to 11, one per printed line. In Comb3, row 1 is the visitor and row 2
        ' is home; column 0 counts plays run while that team had the ball, column 1 the offensive
        ' wins, and column 2 the defensive wins.
        Dim DefVal(11), Comb3(2, 2) As Short

        i = 0
        ' There is no node count: once i passes the last PLAYDATA, SelectSingleNode returns
        ' Nothing, InnerText throws, and the Catch leaves the loop.
        While 1 = 1
            Try
                i = i + 1
                '***** Analysis of defensive stacks *****
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFPLAYER").InnerText.Trim) >= 20 Then
                    ' Values 20 and up are shifted down by 20, so DEFPLAYER "23" increments
                    ' DefVal(3); values from 12 to 19, and below 11, are not counted at all.
                    DefVal(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFPLAYER").InnerText.Trim) - 20) += 1
                ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/DEFPLAYER").InnerText.Trim) = 11 Then
                    ' The value 11 is stored unshifted in the last slot, next to the shifted 20 to
                    ' 30 range.
                    DefVal(11) += 1
                End If
            Catch ex As Exception
                ' Any exception, not only the end of the node list, stops the tally, and the
                ' counts gathered so far are still printed.
                Exit While
            End Try
        End While

        txtStats2.Visible = False
        txtStats.Visible = True
        txtStats.Text = ""
        i = 0
        ' Prints slots 0 through 11 as "index...count", e.g. "3...4" when four plays had DEFPLAYER
        ' 23.
        Do Until i >= 12
            txtStats.Text = txtStats.Text & i.ToString & "..." & DefVal(i).ToString & vbCrLf
            i += 1
        Loop

        '***** Analysis of matchup wins *****
        i = 0
        While 1 = 1
            Try
                i = i + 1
                ' Only run, draw and short, medium and long pass plays take part in the matchup
                ' tally; other play types fall through with no count.
                Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAYTYPE").InnerText.Trim
                    Case "R", "D", "S", "M", "L"
                        ' Plays whose PLAY is "999" or "998" are skipped before any matchup count;
                        ' Continue While still increments i at the top of the loop.
                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim = "999" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim = "998" Then
                            Continue While
                        Else
                            ' With home in possession, an offensive matchup win belongs to home's
                            ' offense, while a defensive win is credited to the visitor's defense
                            ' in Comb3(1, 2).
                            If txtHome.Text.Trim = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/POSSESSION").InnerText.Trim Then
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPOFFENSE").InnerText.Trim = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPWINNER").InnerText.Trim Then
                                    Comb3(2, 1) += 1
                                End If
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPDEFENSE").InnerText.Trim = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPWINNER").InnerText.Trim Then
                                    Comb3(1, 2) += 1
                                End If
                                ' Counts every qualifying home-possession play, so it is the
                                ' denominator for both home offense and visitor defense.
                                Comb3(2, 0) += 1
                            ElseIf txtVisitor.Text.Trim = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/POSSESSION").InnerText.Trim Then
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPOFFENSE").InnerText.Trim = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPWINNER").InnerText.Trim Then
                                    Comb3(1, 1) += 1
                                End If
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPDEFENSE").InnerText.Trim = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/MATCHUPWINNER").InnerText.Trim Then
                                    Comb3(2, 2) += 1
                                End If
                                ' Visitor-possession plays, the denominator for visitor offense
                                ' and home defense; a POSSESSION matching neither team adds
                                ' nothing.
                                Comb3(1, 0) += 1
                            End If
                        End If
                End Select
            Catch ex As Exception
                Exit While
            End Try
        End While
        txtStats.Text &= vbCrLf & vbCrLf & "Matchup Wins" & vbCrLf
        txtStats.Text &= txtVisitor.Text & vbCrLf
        ' Ratios use Double division of the Short counts, e.g. 6 wins in 10 plays gives 0.6, shown
        ' through the "Percent" named format.
        txtStats.Text &= "  Offense:    " & Comb3(1, 1).ToString & "/" & Comb3(1, 0).ToString & "  " & Format(Comb3(1, 1) / Comb3(1, 0), "Percent") & vbCrLf
        ' Visitor defense is measured on plays where home had the ball, so it shares the
        ' denominator Comb3(2, 0) with home offense.
        txtStats.Text &= "  Defense:    " & Comb3(1, 2).ToString & "/" & Comb3(2, 0).ToString & "  " & Format(Comb3(1, 2) / Comb3(2, 0), "Percent") & vbCrLf & vbCrLf
        txtStats.Text &= txtHome.Text & vbCrLf
        txtStats.Text &= "  Offense:    " & Comb3(2, 1).ToString & "/" & Comb3(2, 0).ToString & "  " & Format(Comb3(2, 1) / Comb3(2, 0), "Percent") & vbCrLf
        ' Home defense is measured on visitor-possession plays, hence the Comb3(1, 0) denominator.
        txtStats.Text &= "  Defense:    " & Comb3(2, 2).ToString & "/" & Comb3(1, 0).ToString & "  " & Format(Comb3(2, 2) / Comb3(1, 0), "Percent") & vbCrLf
    End Sub

    ''' <summary>
    ''' Slots 1 to 5 of each array stand for run, draw, short, medium and long pass. The intRunPass,
    ''' intDwnDistOff and intOffenseDwnDstPlays arrays hold the visitor's plays, and the Def arrays
    ''' hold home's.
    ''' </summary>
    Public Sub BrkPlayCallsX()
        'This sub analyzes and displays the run vs. pass play calls of each team.
        Dim intRunPass(5), intDefRunPass(5) As Short
        Dim strPassRes, strBreakDwnDist As String
        ' intDwnDist arrays hold the summed yardage per play type: RUNRESULT for runs and draws,
        ' and the numeric PASSRESULT for completed passes.
        Dim intDwnDistOff(5), intDwnDistDef(5) As Short
        ' Completion counts for the three pass types only; slots 1 and 2 stay zero and are never
        ' printed.
        Dim intOffenseDwnDstPlays(5), intDefenseDwnDstPlays(5) As Short
        Dim i As Short

        ' The wait cursor is reset at the end; every exception inside the scan loop is caught, so
        ' the reset is reached even when the scan stops early.
        Me.Cursor = Cursors.WaitCursor

        txtStats2.Visible = False
        txtStats.Visible = True

        i = 0
        While 1 = 1
            Try
                i = i + 1
                With xmlStats
                    ' Only PLAY "998" is excluded here, whereas the matchup tally also drops
                    ' "999".
                    If .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/POSSESSION").InnerText.Trim = txtVisitor.Text.Trim And .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim <> "998" Then
                        Select Case .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAYTYPE").InnerText.Trim
                            Case "R"
                                intRunPass(1) += 1
                                ' Val takes the leading number of the text, so "7" adds 7 yards
                                ' and an empty RUNRESULT adds 0.
                                intDwnDistOff(1) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RUNRESULT").InnerText.Trim)
                            Case "D"
                                intRunPass(2) += 1
                                intDwnDistOff(2) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RUNRESULT").InnerText.Trim)
                            Case "S"
                                strPassRes = .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                                ' "sak" and an empty result are not counted as attempts; "inc",
                                ' "blk" and "int" count as attempts with no yards; any other text
                                ' is taken as a completion whose yardage is summed.
                                Select Case strPassRes
                                    Case "sak"
                                    Case "inc"
                                        intRunPass(3) += 1
                                    Case "blk"
                                        intRunPass(3) += 1
                                    Case "int"
                                        intRunPass(3) += 1
                                    Case ""
                                    Case Else
                                        intRunPass(3) += 1
                                        ' Reads the same node again instead of using strPassRes,
                                        ' so a result such as "12" adds 12 yards and one
                                        ' completion.
                                        intDwnDistOff(3) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)
                                        intOffenseDwnDstPlays(3) += 1
                                End Select
                            Case "M"
                                strPassRes = .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                                Select Case strPassRes
                                    Case "sak"
                                    Case "inc"
                                        intRunPass(4) += 1
                                    Case "blk"
                                        intRunPass(4) += 1
                                    Case "int"
                                        intRunPass(4) += 1
                                    Case ""
                                    Case Else
                                        intRunPass(4) += 1
                                        intDwnDistOff(4) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)
                                        intOffenseDwnDstPlays(4) += 1
                                End Select
                            Case "L"
                                strPassRes = .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                                Select Case strPassRes
                                    Case "sak"
                                    Case "inc"
                                        intRunPass(5) += 1
                                    Case "blk"
                                        intRunPass(5) += 1
                                    Case "int"
                                        intRunPass(5) += 1
                                    Case ""
                                    Case Else
                                        intRunPass(5) += 1
                                        intDwnDistOff(5) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)
                                        intOffenseDwnDstPlays(5) += 1
                                End Select
                        End Select
                        ' Skips the home test below, so a visitor play is never counted twice.
                        Continue While
                    End If
                    ' Home's plays fill the Def arrays with the same per-type rules as the visitor
                    ' block above.
                    If .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/POSSESSION").InnerText.Trim = txtHome.Text.Trim And .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim <> "998" Then
                        Select Case .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAYTYPE").InnerText.Trim
                            Case "R"
                                intDefRunPass(1) += 1
                                intDwnDistDef(1) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RUNRESULT").InnerText.Trim)
                            Case "D"
                                intDefRunPass(2) += 1
                                intDwnDistDef(2) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/RUNRESULT").InnerText.Trim)
                            Case "S"
                                strPassRes = .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                                Select Case strPassRes
                                    Case "sak"
                                    Case "inc"
                                        intDefRunPass(3) += 1
                                    Case "blk"
                                        intDefRunPass(3) += 1
                                    Case "int"
                                        intDefRunPass(3) += 1
                                    Case ""
                                    Case Else
                                        intDefRunPass(3) += 1
                                        intDwnDistDef(3) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)
                                        intDefenseDwnDstPlays(3) += 1
                                End Select
                            Case "M"
                                strPassRes = .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                                Select Case strPassRes
                                    Case "sak"
                                    Case "inc"
                                        intDefRunPass(4) += 1
                                    Case "blk"
                                        intDefRunPass(4) += 1
                                    Case "int"
                                        intDefRunPass(4) += 1
                                    Case ""
                                    Case Else
                                        intDefRunPass(4) += 1
                                        intDwnDistDef(4) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)
                                        intDefenseDwnDstPlays(4) += 1
                                End Select
                            Case "L"
                                strPassRes = .SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim
                                Select Case strPassRes
                                    Case "sak"
                                    Case "inc"
                                        intDefRunPass(5) += 1
                                    Case "blk"
                                        intDefRunPass(5) += 1
                                    Case "int"
                                        intDefRunPass(5) += 1
                                    Case ""
                                    Case Else
                                        intDefRunPass(5) += 1
                                        intDwnDistDef(5) += Val(.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PASSRESULT").InnerText.Trim)
                                        intDefenseDwnDstPlays(5) += 1
                                End Select
                        End Select
                        Continue While
                    End If
                End With
            Catch ex As Exception
                Exit While
            End Try
        End While

        ' Visitor section first, one line per play type in slot order 1 to 5.
        strBreakDwnDist = txtVisitor.Text.Trim & " Play Call Breakdown" & vbCrLf
        For i = 1 To 5
            Select Case i
                Case 1
                    strBreakDwnDist &= "Runs        " & intRunPass(1).ToString & vbTab & intDwnDistOff(1).ToString & vbCrLf
                Case 2
                    strBreakDwnDist &= "Draws       " & intRunPass(2).ToString & vbTab & intDwnDistOff(2).ToString & vbCrLf
                Case 3
                    ' Pass lines show attempts/completions, then yards; e.g. 8 attempts with 5
                    ' completions for 62 yards prints "8/5" and "62" after a tab.
                    strBreakDwnDist &= "Short Pass  " & intRunPass(3).ToString & "/" & intOffenseDwnDstPlays(3).ToString & vbTab & intDwnDistOff(3).ToString & vbCrLf
                Case 4
                    strBreakDwnDist &= "Medium Pass " & intRunPass(4).ToString & "/" & intOffenseDwnDstPlays(4).ToString & vbTab & intDwnDistOff(4).ToString & vbCrLf
                Case 5
                    strBreakDwnDist &= "Long Pass   " & intRunPass(5).ToString & "/" & intOffenseDwnDstPlays(5).ToString & vbTab & intDwnDistOff(5).ToString & vbCrLf
            End Select
        Next
        ' Home section, built from the Def arrays in the same layout.
        strBreakDwnDist &= vbCrLf & txtHome.Text.Trim & " Play Call Breakdown" & vbCrLf
        For i = 1 To 5
            Select Case i
                Case 1
                    strBreakDwnDist &= "Runs        " & intDefRunPass(1).ToString & vbTab & intDwnDistDef(1).ToString & vbCrLf
                Case 2
                    strBreakDwnDist &= "Draws       " & intDefRunPass(2).ToString & vbTab & intDwnDistDef(2).ToString & vbCrLf
                Case 3
                    strBreakDwnDist &= "Short Pass  " & intDefRunPass(3).ToString & "/" & intDefenseDwnDstPlays(3).ToString & vbTab & intDwnDistDef(3).ToString & vbCrLf
                Case 4
                    strBreakDwnDist &= "Medium Pass " & intDefRunPass(4).ToString & "/" & intDefenseDwnDstPlays(4).ToString & vbTab & intDwnDistDef(4).ToString & vbCrLf
                Case 5
                    strBreakDwnDist &= "Long Pass   " & intDefRunPass(5).ToString & "/" & intDefenseDwnDstPlays(5).ToString & vbTab & intDwnDistDef(5).ToString & vbCrLf
            End Select
        Next
        strBreakDwnDist &= vbCrLf

        ' Appends instead of replacing, so callers clear txtStats first when the report should
        ' stand alone.
        txtStats.Text &= strBreakDwnDist
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the down-and-distance report by calling BrkDownDistanceX with 1 and then with 2.
    ''' </summary>
    Private Sub mnuDownDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownDistance.Click

        Dim i As Int16

        ' Cleared once before both calls, so the output of the two calls accumulates in order
        ' rather than mixing with an earlier report.
        txtStats.Text = ""
        For i = 1 To 2
            Call BrkDownDistanceX(i)
        Next

    End Sub

End Class
