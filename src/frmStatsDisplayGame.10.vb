' Builds plain-text game reports from the play-by-play XML held in xmlStats. The two breakdown
' methods follow the same path. Each counts the PLAYDATA nodes, then sorts roster positions 1–100
' (visitor) and 101–200 (home) into two 100-entry lookup arrays by POS1. It then rescans every
' play for each listed player to tally matchups, sacks, turnovers and on-field snaps, and appends
' fixed-width rows to txtStats. The menu handler instead tallies RESULTNUMBER values into a
' histogram and replaces the text box contents. All three find the end of the play data the same
' way: a missing node makes reading InnerText throw, and the Catch leaves the loop.
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-player defensive breakdown for both teams. Each defender's row counts only plays where
    ''' that player's roster number appears in the relevant PLAYDATA field, and every field read is
    ''' a separate XPath query.
    ''' </summary>
    Public Sub BrkDefenseX()
        Dim Matchup As Short
        Dim Sacks As Short
        ' Turnovers and MatchupDefense are indexed by slot 1–100. Each entry holds a defender's
        ' roster number (1–100 for the visitor, 101–200 for home), or 0 when that slot is not a
        ' defender; index 0 is never used.
        Dim Turnovers(0 To 100) As Short
        Dim MatchupDefense(0 To 100) As Short
        Dim Interceptions As Short
        Dim INTYds As Short
        Dim FF As Short
        Dim FRRET As Short
        Dim PassDefensed As Short
        Dim TD As Short
        Dim FieldDefZones As Short
        Dim MatchupWon As Short
        Dim SackYds As Short
        Dim PlayX As Short
        Dim NumPlays As Short
        Dim PossX As Short
        Dim PlayerNumberX As Short
        Dim TeamX As Integer
        Dim Def As String

        Me.Cursor = Cursors.WaitCursor
        ' Shows txtStats and hides txtStats2 so the appended report is the one visible.
        txtStats.Visible = True : txtStats2.Visible = False
        PossX = 0
        ' Counts plays by probing PLAYDATA[1], [2], and so on until SelectSingleNode returns
        ' Nothing and reading InnerText throws. The value read into Def is discarded. With 40
        ' plays the probe fails at 41, so NumPlays becomes 40.
        Do
            PossX += 1
            Try
                Def = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PossX & "]/POSSESSION").InnerText.Trim
            Catch
                Exit Do
            End Try
        Loop
        NumPlays = PossX - 1
        ' Clears both lookup arrays; a 0 entry means no row is printed for that slot.
        For PossX = 1 To 100
            Turnovers(PossX) = 0 : MatchupDefense(PossX) = 0
        Next
        ' The XPath index is the roster number, which is also what the play fields store, so a
        ' defender at position 137 is stored as MatchupDefense(37) = 137. This loop has no Try, so
        ' the data must hold at least 200 PLAYER nodes.
        For PossX = 1 To 200
            Def = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & PossX & "]/POS1").InnerText.Trim
            Select Case Def
                Case "DT", "DE", "LB", "S", "CB", "DB", "DL"
                    If PossX <= 100 Then
                        Turnovers(PossX) = PossX
                    Else
                        MatchupDefense(PossX - 100) = PossX
                    End If
            End Select
        Next
        Dim PrintString As String
        PrintString = "Defense" & vbCrLf
        For TeamX = 1 To 2
            If TeamX = 1 Then
                PrintString = PrintString & txtVisitor.Text & vbCrLf
            Else
                PrintString = PrintString & txtHome.Text & vbCrLf

            End If
            ' Header labels are padded to 30 and then 7 characters. Data rows match this by
            ' pairing Str, which prefixes a space to non-negative numbers, with Space(6 - length);
            ' for example, 5 becomes " 5" plus five spaces.
            PrintString = PrintString & "Defender" & Space(30 - Len("Defender")) & "Match" & Space(7 - Len("Match")) & "Won" & _
                Space(7 - Len("Won")) & "Sack" & Space(7 - Len("Sack")) & "SYds" & _
                Space(7 - Len("SYds")) & "Int" & Space(7 - Len("Int")) & "IYds" & Space(7 - Len("IYds")) & _
                "PD" & Space(7 - Len("PD")) & "FF/FR" & Space(7 - Len("FF/FR")) & "TDs" & Space(7 - Len("TDs")) & "Plays" & vbCrLf
            ' Visits every slot in order, so rows follow roster order. Slots holding 0 print
            ' nothing but still pass through the counter reset below.
            For PlayerNumberX = 1 To 100
                If TeamX = 1 Then
                    PossX = Turnovers(PlayerNumberX)

                Else
                    PossX = MatchupDefense(PlayerNumberX)
                End If
                If PossX <> 0 Then
                    For PlayX = 1 To NumPlays
                        ' Fumble recoveries are credited through RETURNER on any play with
                        ' TURNOVER "F", regardless of the matchup and the PLAY < 300 test. Val
                        ' turns empty text into 0, which never equals a nonzero roster number.
                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/TURNOVER").InnerText.Trim = "F" AndAlso _
                            PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/RETURNER").InnerText.Trim) Then
                            FRRET += 1
                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/FIRSTDOWN").InnerText.Trim = "TD" Then TD += 1
                        End If
                        ' Only plays whose PLAY value is below 300 and whose matchup defender is
                        ' this player reach this block. Sacks, passes defensed, interceptions and
                        ' forced fumbles are all counted only from such plays.
                        If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/MATCHUPDEFENSE").InnerText.Trim) And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/PLAY").InnerText.Trim) < 300 Then
                            Matchup += 1
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/MATCHUPWINNER").InnerText.Trim) Then
                                MatchupWon += 1
                            End If
                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/PASSRESULT").InnerText.Trim
                                Case "sak"
                                    Sacks += 1
                                    ' SACKRESULT is negated, so a sack recorded as -7 adds 7 to
                                    ' SackYds.
                                    SackYds += -Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/SACKRESULT").InnerText.Trim)
                                Case "blk"
                                    PassDefensed += 1
                            End Select
                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/TURNOVER").InnerText.Trim = "I" Then
                                Interceptions += 1
                                INTYds += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/RETURNRESULT").InnerText.Trim)
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/FIRSTDOWN").InnerText.Trim = "TD" Then TD += 1
                            End If
                            ' Both "F" and "f" count as forced fumbles here, while the recovery
                            ' check above accepts only uppercase "F".
                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/TURNOVER").InnerText.Trim = "F" Or _
                                xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/TURNOVER").InnerText.Trim = "f" Then FF += 1
                        End If
                        ' Counts snaps. Each of the eleven fields DEFONFIELD0 to DEFONFIELD10 that
                        ' equals this player's number adds one, again only for plays below 300.
                        ' The total prints under the Plays heading.
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/PLAY").InnerText.Trim) < 300 Then
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD0").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD1").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD2").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD3").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD4").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD5").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD6").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD7").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD8").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD9").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayX & "]/DEFONFIELD10").InnerText.Trim) Then
                                FieldDefZones += 1
                            End If
                        End If
                    Next PlayX
                    ' Space throws on a negative count, so player names must fit within 30
                    ' characters. The FF/FR cell joins forced fumbles and recoveries: FF 1 and
                    ' FRRET 0 give " 1/0", padded to 7.
                    PrintString = PrintString & PlayerNames(PossX) & Space(30 - Len(PlayerNames(PossX))) & _
                        Str(Matchup) & Space(6 - Len(Matchup.ToString)) & Str(MatchupWon) & Space(6 - Len(MatchupWon.ToString)) & _
                        Str(Sacks) & Space(6 - Len(Sacks.ToString)) & Str(SackYds) & _
                        Space(6 - Len(SackYds.ToString)) & Str(Interceptions) & Space(6 - Len(Interceptions.ToString)) & Str(INTYds) & _
                        Space(6 - Len(INTYds.ToString)) & Str(PassDefensed) & Space(6 - Len(PassDefensed.ToString)) & _
                        Str(FF) & "/" & LTrim(Str(FRRET)) & _
                        Space(7 - Len(Str(FF) & "/" & LTrim(Str(FRRET)))) & Str(TD) & _
                        Space(6 - Len(TD.ToString)) & Str(FieldDefZones) & Space(6 - Len(FieldDefZones.ToString)) & vbCrLf
                End If
                ' Counters accumulate across the per-play scan and are reused for the next slot,
                ' so they are reset after every slot, printed or not.
                Matchup = 0 : MatchupWon = 0 : TD = 0 : SackYds = 0 : Sacks = 0 : INTYds = 0 : Interceptions = 0
                FRRET = 0 : FF = 0 : FieldDefZones = 0 : PassDefensed = 0
            Next
            PrintString = PrintString & vbCrLf
        Next TeamX
        PrintString = PrintString & vbCrLf
        ' Appends rather than replaces, so repeated calls, or a call after BrkOffenseX, stack
        ' sections in txtStats.
        txtStats.Text = txtStats.Text & PrintString
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Offensive counterpart of BrkDefenseX. It uses the same play count and slot lookup, but
    ''' tallies MATCHUPOFFENSE matchups, sacks allowed and OFFONFIELD snaps.
    ''' </summary>
    Public Sub BrkOffenseX()
        Dim Matchup As Short
        Dim Sacks As Short
        Dim PositionX(0 To 100) As Short
        Dim PossessionOff As Short
        Dim MatchupOffense(0 To 100) As Short
        Dim MatchupWon As Short
        Dim SackYds As Short
        Dim NumPlays As Short
        Dim PossX As Short
        Dim PlayerNumberX As Short
        Dim TeamX As Integer
        Dim Def As String

        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True : txtStats2.Visible = False
        PossX = 0
        Do
            PossX += 1
            Try
                Def = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PossX & "]/POSSESSION").InnerText.Trim
            Catch
                Exit Do
            End Try
        Loop
        NumPlays = PossX - 1
        For PossX = 1 To 100
            PositionX(PossX) = 0 : MatchupOffense(PossX) = 0
        Next
        ' Uses the same 200-position scan, also without a Try, but with offensive POS1 codes.
        ' PositionX holds visitor numbers, and MatchupOffense holds home numbers at index number -
        ' 100.
        For PossX = 1 To 200
            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & PossX & "]/POS1").InnerText.Trim
                Case "T", "G", "C", "QB", "RB", "TE", "WR"
                    If PossX <= 100 Then
                        PositionX(PossX) = PossX
                    Else
                        MatchupOffense(PossX - 100) = PossX
                    End If
            End Select
        Next
        Dim PrintString As String
        PrintString = "Offense" & vbCrLf
        For TeamX = 1 To 2
            If TeamX = 1 Then
                PrintString = PrintString & txtVisitor.Text & vbCrLf
            Else
                PrintString = PrintString & txtHome.Text & vbCrLf

            End If
            PrintString = PrintString & "Player" & Space(30 - Len("Player")) & "Match" & _
                Space(7 - Len("Match")) & "Won" & Space(7 - Len("Won")) & _
                "Sack" & Space(7 - Len("Sack")) & "SYds" & Space(7 - Len("Yds L")) & "Plays" & vbCrLf
            Dim PlayerX As Short
            For PlayerNumberX = 1 To 100
                If TeamX = 1 Then
                    PossX = PositionX(PlayerNumberX)
                Else
                    PossX = MatchupOffense(PlayerNumberX)
                End If
                If PossX <> 0 Then
                    PlayerX = 0
                    ' Post-test loop over plays 1 to NumPlays. The body runs once even when
                    ' NumPlays is 0; the missing node then throws and the Catch leaves the loop.
                    Do
                        PlayerX += 1
                        Try
                            ' Sacks allowed are counted only on plays where this player is the
                            ' offensive matchup and PLAY is below 300, with SACKRESULT negated as
                            ' in the defense report.
                            If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/MATCHUPOFFENSE").InnerText.Trim) And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PLAY").InnerText.Trim) < 300 Then
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PASSRESULT").InnerText.Trim = "sak" Then
                                    Sacks += 1
                                    SackYds += -Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/SACKRESULT").InnerText.Trim)
                                End If
                                Matchup += 1
                                If PossX = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/MATCHUPWINNER").InnerText.Trim) Then
                                    MatchupWon += 1

                                End If
                            End If

                            ' Snap counting covers every play, with no PLAY < 300 filter. Unlike
                            ' Val, CDbl throws on empty or non-numeric text, and the Catch then
                            ' ends the scan for this player, so later plays go uncounted.
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD0").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD1").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD2").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD3").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD4").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD5").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD6").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD7").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD8").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD9").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                            If PossX = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/OFFONFIELD10").InnerText.Trim) Then
                                PossessionOff += 1
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop While PlayerX < NumPlays
                    ' Names longer than 30 characters make Space throw here as well. The last
                    ' column prints PossessionOff, the snap total, under Plays.
                    PrintString = PrintString & PlayerNames(PossX) & Space(30 - Len(PlayerNames(PossX))) & _
                        Str(Matchup) & Space(6 - Len(Matchup.ToString)) & Str(MatchupWon) & _
                        Space(7 - Len(MatchupWon.ToString)) & Sacks.ToString & Space(6 - Len(Sacks.ToString)) & SackYds.ToString & Space(6 - Len(SackYds.ToString)) & _
                        Str(PossessionOff) & vbCrLf
                End If
                ' Resets every counter after each slot so the next player's scan starts from zero.
                Matchup = 0 : MatchupWon = 0
                PossessionOff = 0 : Sacks = 0 : SackYds = 0
            Next PlayerNumberX
            PrintString = PrintString & vbCrLf
        Next TeamX
        PrintString = PrintString & vbCrLf
        ' Appends to existing text, as the defense report does.
        txtStats.Text = txtStats.Text & PrintString

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shows how often each RESULTNUMBER value occurs across all plays, replacing whatever txtStats
    ''' held.
    ''' </summary>
    Private Sub mnuResultNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResultNumbers.Click
        Dim CountX As Short
        Dim ResultX(0 To 100) As Short

        ' CountX starts at 0 and is incremented before the read, so XPath positions begin at 1.
        ' The Double from Val becomes the array index; a value of 12 on three plays leaves
        ' ResultX(12) = 3.
        Do
            Try
                CountX += 1
                ResultX(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CountX & "]/RESULTNUMBER").InnerText.Trim)) += 1
            Catch ex As Exception
                Exit Do
            End Try
        Loop
        ' Prints all 101 buckets, including zeros, one per line as value...count, for example
        ' "12...3".
        txtStats.Text = "" : CountX = 0
        Do While CountX <= 100
            txtStats.Text = txtStats.Text & CountX.ToString & "..." & ResultX(CountX).ToString & vbCrLf
            CountX += 1
        Loop
    End Sub
End Class
