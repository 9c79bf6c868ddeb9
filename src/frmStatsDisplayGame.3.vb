' Builds a side-by-side statistics table for one game from the play-by-play XML in xmlStats and
' appends it to the txtStats text box. TeamStatsX makes three passes over the PLAYDATA elements,
' which it addresses by 1-based XPath position. The first pass finds the last play of each
' quarter. The second tallies counters for whichever team had the ball on each play. The third
' credits the clock time left after each quarter's last play to the team holding the ball. A play
' belongs to the visitor when its POSSESSION text matches txtVisitor and to the home team
' otherwise; each pass ends at the first lookup that throws, and the counters then become
' fixed-width rows of label, visitor value and home value.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form
#Region "Statistics"
    ''' <summary>
    ''' Every total is a local that starts at zero, so the counts are rebuilt on each call. The
    ''' finished text is appended to txtStats rather than replacing it, so calling the method twice
    ''' shows the table twice.
    ''' </summary>
    Public Sub TeamStatsX()
        ' Accumulates the whole report row by row and is written to txtStats once, at the end.
        Dim Result2$
        Dim i As Short
        Dim PossessionTime As Short
        ' Possession totals in seconds. They hold the TIMEUSED of every play plus the
        ' end-of-quarter remainders added later. PPossession collects every play whose POSSESSION
        ' does not match the visitor.
        Dim VPossession As Integer
        Dim PPossession As Integer
        'visitor totals
        Dim VFirstDowns As Short
        Dim VRushFD As Short
        Dim VPassFD As Short
        Dim VPenaltyFD As Short
        Dim VTouchdowns As Short
        Dim VThirdAtt As Short
        Dim VThirdConv As Short
        Dim VFourthAtt As Short
        Dim VFourthConv As Short
        Dim VRushAtt As Short
        Dim VRushYards As Short
        Dim VPassAtt As Short
        Dim VPassComp As Short
        Dim VPassYards As Short
        Dim VIntercepted As Short
        Dim VSacked As Short
        ' Sack yards are summed exactly as SACKRESULT records them. The report prints the negated
        ' sum as yards lost and adds the raw sum into total yards.
        Dim VSackYards As Short
        Dim VFumbles As Short
        Dim VFumblesLost As Short
        Dim VPenalties As Short
        Dim VPenaltyYards As Short
        'home totals
        Dim HFirstDowns As Short
        Dim HRushFD As Short
        Dim HPassFD As Short
        Dim HPenaltyFD As Short
        Dim HTouchdowns As Short
        Dim HThirdAtt As Short
        Dim HThirdConv As Short
        Dim HFourthAtt As Short
        Dim HFourthConv As Short
        Dim HRushAtt As Short
        Dim HRushYards As Short
        Dim HPassAtt As Short
        Dim HPassComp As Short
        Dim HPassYards As Short
        Dim HIntercepted As Short
        Dim HSacked As Short
        Dim HSackYards As Short
        Dim HFumbles As Short
        Dim HFumblesLost As Short
        Dim HPenalties As Short
        Dim HPenaltyYards As Short
        ' Minutes2 and Seconds2 split the visitor's possession seconds, and Minutes and Seconds
        ' split the home total, for the mm:ss display.
        Dim Minutes2 As Short
        Dim Seconds2 As Short
        Dim Minutes As Short
        Dim Seconds As Short
        Dim VSeconds As String
        Dim PSeconds As String
        Dim VPossessionTime As String
        Dim PPossessionTime As String
        'for setting the Quarters
        Dim TempQ As Short
        ' TempQArray(q) ends up holding the position of the last play in quarter q, using slots 1
        ' to 10. A slot left at 0 makes the possession pass stop, because XPath position 0 matches
        ' no node.
        Dim TempQArray(10) As Short


        ' Quarter currently being scanned, compared against each play's QUARTER value.
        TempQ = 1
        ' The wait cursor covers the many repeated XPath lookups and is reset as the last step.
        Me.Cursor = Cursors.WaitCursor

        ' Shows the single-table text box and hides the second one before any text is added.
        txtStats.Visible = True
        txtStats2.Visible = False

        ScoringX()

        i = 0
        Do
            i += 1
            Try
                ' A play whose QUARTER differs from TempQ closes the current quarter at the
                ' previous play. Example: plays 1-3 in quarter 1 and play 4 in quarter 2 give
                ' TempQArray(1) = 3 and TempQ = 2.
                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/QUARTER").InnerText.Trim)) <> TempQ Then
                    TempQArray(TempQ) = i - 1
                    TempQ += 1
                End If
            Catch ex As Exception
                ' Past the last play, SelectSingleNode returns Nothing and reading InnerText
                ' throws. The handler records i - 1 as the end of the current quarter and leaves
                ' the loop. Continuing the example, plays 4-6 in quarter 2 with no play 7 give
                ' TempQArray(2) = 6.
                TempQArray(TempQ) = i - 1
                Exit Do
            End Try
        Loop

        ' The second pass restarts at position 1 and tallies per-team statistics, with the same
        ' end condition as the quarter scan.
        i = 0

        Do
            i += 1
            Try

                ' The team is found by comparing the trimmed POSSESSION text with the visitor name
                ' in txtVisitor. Any other value, a blank included, is charged to the home side.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/POSSESSION").InnerText.Trim = txtVisitor.Text.Trim Then
                    ' Time is summed before the 999 filter below, so plays with PLAY 999 still
                    ' count toward possession time.
                    VPossession = VPossession + CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TIMEUSED").InnerText.Trim))
                Else
                    PPossession = PPossession + CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TIMEUSED").InnerText.Trim))
                End If

                PossessionTime = CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TIMEUSED").InnerText.Trim))

                ' Plays with PLAY 999 contribute only time; every statistic below skips them.
                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim)) <> 999 Then


                    ' Visitor branch; the home branch further down mirrors it with the team
                    ' counters swapped.
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/POSSESSION").InnerText.Trim = txtVisitor.Text.Trim Then


                        'penalties
                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim <> "" Then
                            ' A negative PENALTYRESULT is a penalty on the team in possession,
                            ' while zero or a positive value is charged to the defence. The yards
                            ' are taken as an absolute value either way. Example: -5 adds one
                            ' visitor penalty and 5 visitor penalty yards, while 15 adds one home
                            ' penalty and 15 home yards. Text that Val cannot read counts as 0 and
                            ' goes to the defence.
                            If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim)) < 0 Then
                                VPenalties += 1
                                ' CDbl lifts the sum to Double, and with Option Strict Off it is
                                ' narrowed back into the Short counter implicitly.
                                VPenaltyYards = CDbl(VPenaltyYards + Math.Abs(CDbl(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim))))
                            Else
                                HPenalties = HPenalties + 1
                                HPenaltyYards = CDbl(HPenaltyYards + Math.Abs(CDbl(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim))))
                            End If
                        End If
                        'for Rushing
                        If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim <> "") And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 999) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 998) And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2P") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2N") Then
                            ' A rush needs a non-blank RUNRESULT and a PLAY other than 998, and it
                            ' is skipped when FIRSTDOWN is 2P or 2N. The passing block applies the
                            ' same PLAY and FIRSTDOWN filter.
                            VRushAtt += 1
                            ' Val reads the leading number of RUNRESULT, so a loss such as -3
                            ' reduces the rushing yards.
                            VRushYards = CDbl(VRushYards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim))
                        End If

                        'for passing
                        If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 999) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 998) And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2P") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2N") Then
                            ' PASSRESULT holds either one of the code words below or a yardage
                            ' number, and it decides how the play is counted.
                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim
                                ' A sack adds no pass attempt; it is counted on its own and later
                                ' joins total plays.
                                Case "sak"
                                    VSacked = VSacked + 1
                                    VSackYards = CDbl(VSackYards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/SACKRESULT").InnerText.Trim))
                                ' inc and blk each count an attempt with no yards.
                                Case "inc", "blk"
                                    VPassAtt = VPassAtt + 1
                                Case "int"
                                    VPassAtt = VPassAtt + 1
                                    VIntercepted = VIntercepted + 1
                                Case ""
                                    'blank do nothing (might be able to use this for scrimmage should only put blank here
                                    'if line is total yardage line
                                Case Else
                                    ' Any other PASSRESULT is a completion whose yardage is the
                                    ' number itself: 12 adds one attempt, one completion and 12
                                    ' yards. Non-numeric text here would still count as a
                                    ' completion worth 0 yards.
                                    VPassAtt = VPassAtt + 1
                                    VPassComp = VPassComp + 1
                                    VPassYards = CDbl(VPassYards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim))
                            End Select

                        End If

                        'for interceptions,fumbles and return yards
                        If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "I") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "F") Then

                            'BEGIN FIRST DOWNS

                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim
                                Case "FD"
                                    If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim)) > 0 Then
                                        VPenaltyFD += 1
                                        VFirstDowns += 1
                                    Else
                                        ' Without a penalty, the play type decides. R or D needs a
                                        ' positive RUNRESULT to be a rushing first down, and S, M
                                        ' or L needs a positive PASSRESULT to be a passing one.
                                        ' Any other type, or a gain of zero or less, adds no first
                                        ' down.
                                        Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim
                                            Case "R", "D"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim)) > 0 Then
                                                    VRushFD += 1
                                                    VFirstDowns += 1
                                                End If
                                            Case "S", "M", "L"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim)) > 0 Then
                                                    VPassFD += 1
                                                    VFirstDowns += 1
                                                End If
                                        End Select
                                    End If
                                ' A TD adds to VTouchdowns and is also counted as a rushing or
                                ' passing first down by the same play-type rules. It is never
                                ' counted as a penalty first down.
                                Case "TD"
                                    If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "F") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "I") Then
                                        VTouchdowns += 1
                                        Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim
                                            Case "R", "D"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim)) > 0 Then
                                                    VRushFD += 1
                                                    VFirstDowns += 1
                                                End If
                                            Case "S", "M", "L"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim)) > 0 Then
                                                    VPassFD += 1
                                                    VFirstDowns += 1
                                                End If
                                        End Select
                                    End If

                            End Select
                            'END FIRST DOWNS

                        End If

                        'BEGIN FUMBLES
                        Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim
                            ' TURNOVER f is a fumble the team kept, and F is a fumble lost. On
                            ' PLAYTYPE U the fumble, and for F the loss as well, is charged to the
                            ' home team instead of the visitor, as the inline notes describe.
                            Case "f"
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim = "U" Then 'this is an onsides kick and an unsuccessful recovery
                                    HFumbles += 1
                                Else
                                    VFumbles += 1
                                End If
                            Case "F"
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim = "U" Then 'this is an onsides kick and a successful recovery
                                    HFumbles += 1
                                    HFumblesLost += 1
                                Else
                                    VFumbles += 1
                                    VFumblesLost += 1

                                End If
                        End Select
                        'END FUMBLES

                        'BEGIN 3rd down attempts and conversions
                        If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/DOWN").InnerText.Trim)) = 3 Then

                            ' Every third-down play counts as an attempt with no play-type filter,
                            ' and an FD or TD result makes it a conversion.
                            VThirdAtt += 1

                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "TD" Then

                                VThirdConv += 1

                            End If

                        End If
                        'END 3rd down attempts and conversions

                        'BEGIN fourth down attempts and conversions
                        If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/DOWN").InnerText.Trim)) = 4 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim <> "U" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim <> "F" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim <> "K" Then
                            ' Fourth-down attempts leave out PLAYTYPE U, F and K. Conversion again
                            ' means FD or TD.
                            VFourthAtt += 1

                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "TD" Then

                                VFourthConv += 1

                            End If

                        End If
                        'END 4th down attempts and conversions

                    Else
                        'This is Possession of Home Team

                        'for Penalties

                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim <> "" Then
                            ' Same sign rule from the home side: a negative PENALTYRESULT charges
                            ' the home team, anything else the visitor.
                            If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim)) < 0 Then
                                HPenalties = HPenalties + 1
                                HPenaltyYards = CDbl(HPenaltyYards + Math.Abs(CDbl(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim))))
                            Else
                                VPenalties += 1
                                VPenaltyYards = CDbl(VPenaltyYards + Math.Abs(CDbl(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim))))
                            End If
                        End If
                        'for Rushing
                        If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim <> "") And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 999) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 998) And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2P") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2N") Then
                            ' Home rushing uses the identical filter and yardage rule as the
                            ' visitor block.
                            HRushAtt = HRushAtt + 1
                            HRushYards = CDbl(HRushYards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim))

                        End If
                        'for passing

                        If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 999) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAY").InnerText.Trim) <> 998) And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2P") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim <> "2N") Then

                            ' Home passing classification matches the visitor block code for code.
                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim
                                Case "sak"
                                    HSacked = HSacked + 1
                                    HSackYards = CDbl(HSackYards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/SACKRESULT").InnerText.Trim))
                                Case "inc", "blk"
                                    HPassAtt = HPassAtt + 1
                                Case "int"
                                    HPassAtt = HPassAtt + 1
                                    HIntercepted = HIntercepted + 1
                                Case ""
                                Case Else
                                    HPassAtt = HPassAtt + 1
                                    HPassComp = HPassComp + 1
                                    HPassYards = CDbl(HPassYards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim))
                            End Select
                        End If

                        'for interceptions,fumbles and return yards
                        If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "I") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "F") Then

                            'BEGIN FIRST DOWNS

                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim
                                ' Home first downs follow the same turnover, penalty and play-type
                                ' rules as the visitor's.
                                Case "FD"
                                    If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PENALTYRESULT").InnerText.Trim)) > 0 Then
                                        HPenaltyFD += 1
                                        HFirstDowns += 1
                                    Else
                                        Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim
                                            Case "R", "D"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim)) > 0 Then
                                                    HRushFD += 1
                                                    HFirstDowns += 1
                                                End If
                                            Case "S", "M", "L"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim)) > 0 Then
                                                    HPassFD += 1
                                                    HFirstDowns += 1
                                                End If
                                        End Select
                                    End If
                                Case "TD"
                                    If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "F") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim <> "I") Then
                                        HTouchdowns += 1
                                        Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim
                                            Case "R", "D"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/RUNRESULT").InnerText.Trim)) > 0 Then
                                                    HRushFD += 1
                                                    HFirstDowns += 1
                                                End If
                                            Case "S", "M", "L"
                                                If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PASSRESULT").InnerText.Trim)) > 0 Then
                                                    HPassFD += 1
                                                    HFirstDowns += 1
                                                End If
                                        End Select
                                    End If

                            End Select
                            'END FIRST DOWNS

                        End If

                        'BEGIN FUMBLES
                        Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/TURNOVER").InnerText.Trim
                            ' Fumbles mirror the visitor block: on PLAYTYPE U the fumble goes to
                            ' the visitor, otherwise to home.
                            Case "f"
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim = "U" Then 'this is an onsides kick and an unsuccessful recovery
                                    VFumbles += 1
                                Else
                                    HFumbles += 1
                                End If
                            Case "F"
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim = "U" Then 'this is an onsides kick and a successful recovery
                                    VFumbles += 1
                                    VFumblesLost += 1
                                Else
                                    HFumbles += 1
                                    HFumblesLost += 1
                                End If
                        End Select
                        'END FUMBLES

                        'BEGIN 3rd down attempts and conversions
                        If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/DOWN").InnerText.Trim)) = 3 Then

                            ' Home third- and fourth-down counting repeats the visitor logic,
                            ' including the U, F and K exclusion on fourth down.
                            HThirdAtt += 1

                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "TD" Then

                                HThirdConv += 1

                            End If

                        End If
                        'END 3rd down attempts and conversions

                        'BEGIN fourth down attempts and conversions
                        If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/DOWN").InnerText.Trim)) = 4 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim <> "U" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim <> "F" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/PLAYTYPE").InnerText.Trim <> "K" Then
                            HFourthAtt += 1

                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & i & "]/FIRSTDOWN").InnerText.Trim = "TD" Then

                                HFourthConv += 1

                            End If

                        End If
                        'END 4th down attempts and conversions
                    End If


                End If
            Catch
                ' Any exception ends the tally, not only running past the last play. A missing
                ' child element or a count overflowing Short also stops it, leaving the totals
                ' from the plays already read.
                Exit Do
            End Try
        Loop

        'BEGIN time of possession
        Try
            ' The third pass visits quarter slots 1 to 10 and reads only each quarter's last play,
            ' adding that play's TIMEREMAINING to the team in possession. Values of 900 or 0 add
            ' nothing. Example: if quarter 1 ends on play 3, held by the visitor with
            ' TIMEREMAINING 40, VPossession grows by 40.
            i = 1
            Do
                ' A slot still at 0, from a quarter never reached, selects no node. The exception
                ' that follows ends the pass through the empty handler below and keeps the totals
                ' gathered so far.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & TempQArray(i) & "]/POSSESSION").InnerText.Trim = txtVisitor.Text.Trim Then
                    If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & TempQArray(i) & "]/TIMEREMAINING").InnerText.Trim)) <> 900 And CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & TempQArray(i) & "]/TIMEREMAINING").InnerText.Trim)) <> 0 Then
                        VPossession = VPossession + CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & TempQArray(i) & "]/TIMEREMAINING").InnerText.Trim))
                    End If
                Else
                    If CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & TempQArray(i) & "]/TIMEREMAINING").InnerText.Trim)) <> 900 And CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & TempQArray(i) & "]/TIMEREMAINING").InnerText.Trim)) <> 0 Then
                        PPossession = PPossession + CDbl(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA" & "[" & TempQArray(i) & "]/TIMEREMAINING").InnerText.Trim))
                    End If

                End If
                i += 1
            Loop Until i > 10
        Catch ex As Exception
        End Try

        'END time of possession

        'BEGIN List All Game Stats

        Result2 = Space(50) & xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/TEAMINITIALS").InnerText.Trim & Space(12) & xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/TEAMINITIALS").InnerText.Trim & vbCrLf

        ' Rows are fixed-width: the label is padded to 50 characters and the visitor value to 15,
        ' then the home value follows. Str puts a leading space before non-negative numbers, so a
        ' visitor total of 14 takes 3 characters and gets 12 spaces of padding.
        Result2 = Result2 & "First Downs" & Space(50 - Len("First Downs")) & Str(VFirstDowns) & Space(15 - Len(Str(VFirstDowns))) & Str(HFirstDowns) & vbCrLf 'First Downs

        ' Only the first number in a slash group keeps Str's leading space, because LTrim strips
        ' it from the others. Example: 3, 5 and 1 give " 3/5/1", six characters, padded with nine
        ' spaces.
        Result2 = Result2 & "Run/Pass/Penalty" & Space(50 - Len("Run/Pass/Penalty")) & Str(VRushFD) & "/" & LTrim(Str(VPassFD)) & "/" & LTrim(Str(VPenaltyFD)) & Space(15 - Len(Str(VRushFD) & "/" & LTrim(Str(VPassFD)) & "/" & LTrim(Str(VPenaltyFD)))) & Str(HRushFD) & "/" & LTrim(Str(HPassFD)) & "/" & LTrim(Str(HPenaltyFD)) & vbCrLf  'Downs Run/Pass/Penalty

        Result2 = Result2 & "Third Down Conversions" & Space(50 - Len("Third Down Conversions")) & Str(VThirdConv) & "/" & LTrim(Str(VThirdAtt)) & Space(15 - Len(Str(VThirdConv) & "/" & LTrim(Str(VThirdAtt)))) & Str(HThirdConv) & "/" & LTrim(Str(HThirdAtt)) & vbCrLf 'Downs Conversions

        Result2 = Result2 & "Fourth Down Conversions" & Space(50 - Len("Fourth Down Conversions")) & Str(VFourthConv) & "/" & LTrim(Str(VFourthAtt)) & Space(15 - Len(Str(VFourthConv) & "/" & LTrim(Str(VFourthAtt)))) & Str(HFourthConv) & "/" & LTrim(Str(HFourthAtt)) & vbCrLf 'Downs Conversions

        Result2 = Result2 & "Rush Attempts/Yards" & Space(50 - Len("Rush Attempts/Yards")) & Str(VRushAtt) & "/" & LTrim(Str(VRushYards)) & Space(15 - Len(Str(VRushAtt) & "/" & LTrim(Str(VRushYards)))) & Str(HRushAtt) & "/" & LTrim(Str(HRushYards)) & vbCrLf 'Rush Attempts/yards


        Result2 = Result2 & "Rush Average" & Space(50 - Len("Rush Average"))
        If VRushAtt <> 0 Then
            ' Averages use the format #.0, which drops a leading zero: 45 yards on 10 rushes
            ' prints 4.5, and 4 yards on 8 prints .5. Zero attempts prints -.- instead of
            ' dividing.
            Result2 = Result2 & Format(VRushYards / VRushAtt, "#.0") & Space(15 - Len(Format(VRushYards / VRushAtt, "#.0")))
        Else
            Result2 = Result2 & "-.-" & Space(15 - Len("-.-"))

        End If
        If HRushAtt <> 0 Then
            Result2 = Result2 & Format(HRushYards / HRushAtt, "#.0") & vbCrLf
        Else
            Result2 = Result2 & "-.-" & vbCrLf
        End If

        Result2 = Result2 & "Pass Attempts/Completed/Yards" & Space(50 - Len("Pass Attempts/Completed/Yards")) & Str(VPassAtt) & "/" & LTrim(Str(VPassComp)) & "/" & LTrim(Str(VPassYards)) & Space(15 - Len(Str(VPassAtt) & "/" & LTrim(Str(VPassComp)) & "/" & LTrim(Str(VPassYards)))) & Str(HPassAtt) & "/" & LTrim(Str(HPassComp)) & "/" & LTrim(Str(HPassYards)) & vbCrLf 'Pass attempts/completed/yards

        Result2 = Result2 & "Completion Percentage" & Space(50 - Len("Completion Percentage"))
        If VPassAtt <> 0 Then
            ' The completion count is multiplied by 100 before dividing, so 12 of 20 prints 60.0.
            Result2 = Result2 & Format(VPassComp * 100 / VPassAtt, "#.0") & Space((15) - Len(Format(VPassComp * 100 / VPassAtt, "#.0")))
        Else
            Result2 = Result2 & " -.-" & Space(15 - Len(" -.-"))

        End If
        If HPassAtt <> 0 Then
            Result2 = Result2 & Format(HPassComp * 100 / HPassAtt, "#.0") & vbCrLf
        Else
            Result2 = Result2 & "-.-" & vbCrLf
        End If


        Result2 = Result2 & "Average/Attempt" & Space(50 - Len("Average/Attempt"))
        If VPassAtt <> 0 Then
            ' Yards per attempt divides completion yards by all attempts, incompletions and
            ' interceptions included, while sacks stay out of the denominator.
            Result2 = Result2 & Format(VPassYards / VPassAtt, "#.0") & Space(15 - Len(Format(VPassYards / VPassAtt, "#.0")))

        Else
            Result2 = Result2 & "-.-" & Space((15) - Len("-.-"))

        End If
        If HPassAtt <> 0 Then
            Result2 = Result2 & Format(HPassYards / HPassAtt, "#.0") & vbCrLf
        Else
            Result2 = Result2 & "-.-" & vbCrLf
        End If

        ' Sack yards are printed negated, so a recorded sum of -14 shows as 14 yards lost.
        Result2 = Result2 & "Sacked/Yds Lost" & Space(50 - Len("Sacked/Yds Lost")) & Str(VSacked) & "/" & LTrim(Str(-VSackYards)) & Space(15 - Len(Str(VSacked) & "/" & LTrim(Str(-VSackYards)))) & Str(HSacked) & "/" & LTrim(Str(-HSackYards)) & vbCrLf 'Sacks

        Result2 = Result2 & "Intercepted" & Space(50 - Len("Intercepted")) & Str(VIntercepted) & Space(15 - Len(Str(VIntercepted))) & Str(HIntercepted) & vbCrLf  'Pass interceptions


        Result2 = Result2 & "Fumbles/Lost" & Space(50 - Len("Fumbles/Lost")) & Str(VFumbles) & "/" & LTrim(Str(VFumblesLost)) & Space(15 - Len(Str(VFumbles) & "/" & LTrim(Str(VFumblesLost)))) & Str(HFumbles) & "/" & LTrim(Str(HFumblesLost)) & vbCrLf 'Fumbles



        ' Total plays add rushes, pass attempts and sacks. Plays with a blank RUNRESULT and a
        ' blank PASSRESULT, and plays marked 998, add nothing.
        Result2 = Result2 & "Total Plays" & Space(50 - Len("Total Plays")) & Str(VRushAtt + VPassAtt + VSacked) & Space(15 - Len(Str(VRushAtt + VPassAtt + VSacked))) & Str(HRushAtt + HPassAtt + HSacked) & vbCrLf 'Total plays

        ' Total yards add passing, rushing and the raw sack sum, so negative sack values reduce
        ' it. Penalty yards are not included.
        Result2 = Result2 & "Total Yards" & Space(50 - Len("Total Yards")) & Str(VPassYards + VRushYards + VSackYards) & Space(15 - Len(Str(VPassYards + VRushYards + VSackYards))) & Str(HPassYards + HRushYards + HSackYards) & vbCrLf 'Total Yards

        ' Penalty yards were stored as absolute values, so both teams show a non-negative figure.
        Result2 = Result2 & "Penalties/Yards" & Space(50 - Len("Penalties/Yards")) & Str(VPenalties) & "/" & LTrim(Str(VPenaltyYards)) & Space(15 - Len(Str(VPenalties) & "/" & LTrim(Str(VPenaltyYards)))) & Str(HPenalties) & "/" & LTrim(Str(HPenaltyYards)) & vbCrLf 'Penalties/Yards

        'BEGIN Possession Time and to print stats
        Minutes2 = CShort(Int(VPossession / 60))
        ' The possession seconds are split into whole minutes and leftover seconds: 1865 gives 31
        ' and 5.
        Seconds2 = VPossession Mod 60

        ' Seconds under 10 get a leading 0, so 5 becomes 05 and, with Str's leading space, the
        ' time reads " 31:05".
        Select Case Seconds2
            Case Is >= 10
                VSeconds = LTrim(Str(Seconds2))
            Case Else
                VSeconds = "0" & LTrim(Str(Seconds2))
        End Select
        VPossessionTime = Str(Minutes2) & ":" & VSeconds

        If Seconds2 = 0 Then
            VPossessionTime = Str(Minutes2) & ":" & "00"
        End If


        ' Home possession is formatted the same way from PPossession.
        Minutes = CShort(Int(PPossession / 60))
        Seconds = PPossession Mod 60

        Select Case Seconds
            Case Is >= 10
                PSeconds = LTrim(Str(Seconds))
            Case Else
                PSeconds = "0" & LTrim(Str(Seconds))
        End Select
        PPossessionTime = Str(Minutes) & ":" & PSeconds

        If Seconds = 0 Then
            PPossessionTime = Str(Minutes) & ":" & "00"
        End If

        ' The possession strings start with Str's leading space, so they line up under the numeric
        ' rows above.
        Result2 = Result2 & "Time Of Possession" & Space(50 - Len("Time Of Possession")) & VPossessionTime & Space(15 - Len(VPossessionTime)) & PPossessionTime & vbCrLf
        'END Possession Time 

        Result2 = Result2 & vbCrLf

        'END List All Game Stats
        txtStats.Text = txtStats.Text & Result2

        ' Reached only when the report section finishes without an exception, since no handler
        ' surrounds it.
        Me.Cursor = Cursors.Default

    End Sub
#End Region
End Class
