' Imports starting lineups from a comma-delimited file into the team records. The menu handler
' reads the header row to count the columns and to map the last name, first name, team and
' starting-position columns into the shared StatsNumber table. It also counts the records, then
' walks all 56 team records and calls ImportStartersFromCSV for each team that has initials. That
' routine rereads the whole file and matches its team's rows to the roster with FindStarter. It
' fills offensive and defensive slots by position and writes the chosen packages back to the team
' file. The handler must set SSFile, StatsCount, StatsNumber and Records before the per-team
' import runs.
Option Explicit On

Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    Private Sub mnuImportStartersCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportStartersCSV.Click
        Dim Fields, I, TS, FM
        Dim S(300) As String

        OpenFileDialog1.InitialDirectory = FilePath
        OpenFileDialog1.Title = "Open Comma Delimitted Text File"
        OpenFileDialog1.Filter = "Comma Delimitted Files|*.CSV"
        OpenFileDialog1.FileName = "*.CSV"
        Dim Field As String
        Dim Temp As String
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            SSFile = OpenFileDialog1.FileName
            If SSFile = "" Or SSFile = "*.CSV" Or SSFile = vbNullString Then Exit Sub

            FM = CreateObject("Scripting.FileSystemObject")
            TS = FM.OpenTextFile(SSFile, 1)
            ' Only the first line is read here, to count the header's comma-separated fields; that
            ' count becomes StatsCount and fixes how many Input calls make up one record below.
            Temp = TS.ReadLine
            TS.Close()
            Fields = Split(Temp, ",", -1, CompareMethod.Text)
            For Each Field In Fields
                I += 1
            Next Field
            StatsCount = I
            SSNum = FreeFile()
            Try
                FileOpen(SSNum, SSFile, OpenMode.Input)
            Catch
                MsgBox("Could not open file.")
                Exit Sub
            End Try

            ' This pass validates the file and counts its rows, including the header, before any
            ' team is touched; an Input failure reports the row reached and aborts the import.
            Records = 0
            Try
                Do Until EOF(SSNum) = True
                    System.Windows.Forms.Application.DoEvents()
                    Records = Records + 1
                    For I = 1 To StatsCount
                        Input(SSNum, S(I))
                        ' Only the header row maps columns: each column position gets its stat
                        ' index, or 0 for an unrecognised heading.
                        If Records = 1 Then StatsNumber(I) = FindStatsNumberValue(S(I))
                    Next I
                Loop
            Catch
                MsgBox("File is corrupt on line " & Records.ToString & ".")
                FileClose(SSNum)
                Exit Sub
            End Try
            FileClose(SSNum)
            ProgressBar1.Maximum = 56
            Me.Cursor = Cursors.WaitCursor
            ' Every team slot from 1 to 56 is read, and a slot whose trimmed initials are blank is
            ' skipped.
            For I = 1 To 56
                System.Windows.Forms.Application.DoEvents()
                ProgressBar1.Value = I
                FileGet(TeamNum, Team, I)
                If Trim2(Team.TeamInitials) <> "" Then ImportStartersFromCSV(I)
            Next I
            ProgressBar1.Value = 0

            ' After the loop the shared Team buffer holds the last team imported, so the team
            ' currently shown is reloaded before the screen is refreshed.
            FileGet(TeamNum, Team, TeamCurrentRecord)
            btnOffProSet.PerformClick()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole CSV again for a single team Tm and builds offensive slots CPackage(0..10)
    ''' and defensive slots DPackage(0..11), where slot 11 holds a fourth linebacker. It then copies
    ''' the filled slots into one offensive and one defensive package of the team record and saves
    ''' that record.
    ''' </summary>
    Private Sub ImportStartersFromCSV(ByVal Tm As Short)
        Dim C As Short
        Dim RecordNo As Short
        Dim ThisTeam As String = ""
        Dim StatsText(300) As String
        Dim PlayerNames(100) As String
        Dim CPackage(10) As Short
        Dim DPackage(11) As Short
        Dim NumLB As Short = 0
        Dim NumTE As Short = 0
        Dim NumWR As Short = 0
        Dim NumTK As Short = 0
        Dim NumTG As Short = 0
        Dim SSNo As Short
        Dim Postn As String

        If SSFile = "*.APC" Or SSFile = "" Or SSFile = vbNullString Then Exit Sub
        If SSFile = "" Or SSFile = "*.CSV" Then Exit Sub

        SSNum = FreeFile()
        Try
            FileOpen(SSNum, SSFile, OpenMode.Input)
        Catch
            MsgBox("Could not open file.")
            Exit Sub
        End Try
        FileGet(TeamNum, Team, Tm)
        ThisTeam = Trim2(Team.TeamInitials)
        ' PlayerNames(C) lines up with Team.Players(C), so a key found at index C leads back to
        ' that roster slot's player record number; empty slots get "" and can never match.
        For C = 1 To 100
            System.Windows.Forms.Application.DoEvents()
            If Team.Players(C) <> 0 Then
                FileGet(PlayerNum, Player, Team.Players(C))
                PlayerNames(C) = UCase(Player.LastName.Trim) & UCase(Player.FirstName.Trim) & UCase(Player.NFLTeam.Trim)
            Else
                PlayerNames(C) = ""
            End If
        Next C

        Do Until EOF(SSNum) = True
            System.Windows.Forms.Application.DoEvents()
            RecordNo = RecordNo + 1
            If RecordNo > Records Then RecordNo = 1
            For C = 1 To StatsCount
                ' Each field lands at its mapped stat index, so StatsText(1..4) hold last name,
                ' first name, team and position whatever the column order; unmapped columns all
                ' overwrite StatsText(0).
                Input(SSNum, StatsText(StatsNumber(C)))
            Next C

            If StatsText(3).Trim = ThisTeam Then
                ' The key is built in the same uppercase last+first+team order as PlayerNames; 0
                ' means the row names no one on this roster.
                SSNo = FindStarter(UCase(StatsText(1)) & UCase(StatsText(2)) & UCase(StatsText(3)), Team.Players, PlayerNames)
                If SSNo <> 0 Then
                    Postn = StatsText(4)
                    Select Case Postn
                        Case "QB" : CPackage(0) = SSNo
                        Case "WR", "SE", "FL"
                            NumWR += 1
                            ' The first two receivers fill the wide slots 1 and 2, and the third
                            ' goes to the flex slot 4 only if it is still free; NumWR still counts
                            ' every receiver for the package choice below.
                            If CPackage(1) = 0 Then
                                CPackage(1) = SSNo
                            ElseIf CPackage(2) = 0 Then
                                CPackage(2) = SSNo
                            ElseIf NumWR = 3 And CPackage(4) = 0 Then
                                CPackage(4) = SSNo
                            End If
                        Case "TE"
                            NumTE += 1
                            If CPackage(3) = 0 Then
                                CPackage(3) = SSNo
                            ElseIf CPackage(4) = 0 Then
                                CPackage(4) = SSNo
                            End If
                        ' Slot 4 is a shared flex slot that a fullback, the second tight end, the
                        ' second running back or the third receiver can fill; a later FB row
                        ' overwrites it.
                        Case "FB" : CPackage(4) = SSNo
                        Case "RB"
                            If CPackage(5) = 0 Then
                                CPackage(5) = SSNo
                            ElseIf CPackage(4) = 0 Then
                                CPackage(4) = SSNo
                            End If

                        Case "LT" : CPackage(6) = SSNo
                        Case "LG" : CPackage(7) = SSNo
                        Case "C" : CPackage(8) = SSNo
                        Case "RG" : CPackage(9) = SSNo
                        Case "RT" : CPackage(10) = SSNo
                        Case "T"
                            ' The first generic tackle goes to left tackle and every later one to
                            ' right tackle; guards below follow the same rule.
                            If NumTK = 0 Then
                                NumTK += 1
                                CPackage(6) = SSNo
                            Else
                                CPackage(10) = SSNo
                            End If
                        Case "G"
                            If NumTG = 0 Then
                                NumTG += 1
                                CPackage(7) = SSNo
                            Else
                                CPackage(9) = SSNo
                            End If

                        ' The first generic end takes left end, and later ones overwrite right
                        ' end.
                        Case "DE"
                            If DPackage(0) = 0 Then
                                DPackage(0) = SSNo
                            Else
                                DPackage(3) = SSNo
                            End If
                        Case "LDE", "LE" : DPackage(0) = SSNo
                        Case "LDT" : DPackage(1) = SSNo
                        Case "RDT" : DPackage(2) = SSNo
                        Case "RDE", "RE" : DPackage(3) = SSNo
                        Case "DT", "UT", "NT"
                            If DPackage(1) = 0 Then
                                DPackage(1) = SSNo
                            ElseIf DPackage(2) = 0 Then
                                DPackage(2) = SSNo
                            End If
                        Case "LB"
                            NumLB += 1
                            ' Generic linebackers fill slots 4, 5, 6 and then the extra slot 11; a
                            ' fifth is dropped but still counted in NumLB.
                            If DPackage(4) = 0 Then
                                DPackage(4) = SSNo
                            ElseIf DPackage(5) = 0 Then
                                DPackage(5) = SSNo
                            ElseIf DPackage(6) = 0 Then
                                DPackage(6) = SSNo
                            ElseIf DPackage(11) = 0 Then
                                DPackage(11) = SSNo
                            End If

                        Case "ILB"
                            NumLB += 1
                            If DPackage(4) = 0 Then
                                DPackage(4) = SSNo
                            ElseIf DPackage(11) = 0 Then
                                DPackage(11) = SSNo
                            End If

                        Case "OLB"
                            NumLB += 1
                            If DPackage(4) = 0 Then
                                DPackage(4) = SSNo
                            ElseIf DPackage(6) = 0 Then
                                DPackage(6) = SSNo
                            End If
                        Case "LLB", "LOLB", "SLB", "SAM"
                            NumLB += 1
                            DPackage(4) = SSNo
                        Case "MLB", "LILB", "MIKE"
                            NumLB += 1
                            DPackage(5) = SSNo
                        Case "RLB", "ROLB", "WLB", "WILL"
                            NumLB += 1
                            DPackage(6) = SSNo
                        Case "RILB"
                            NumLB += 1
                            DPackage(11) = SSNo
                        Case "CB"
                            If DPackage(7) = 0 Then
                                DPackage(7) = SSNo
                            Else
                                DPackage(8) = SSNo
                            End If
                        Case "LCB" : DPackage(7) = SSNo
                        Case "RCB" : DPackage(8) = SSNo
                        Case "SS" : DPackage(9) = SSNo
                        Case "FS" : DPackage(10) = SSNo
                        Case "S"
                            If DPackage(9) = 0 Then
                                DPackage(9) = SSNo
                            ElseIf DPackage(10) = 0 Then
                                DPackage(10) = SSNo
                            End If
                    End Select
                End If
            End If
        Loop
        FileClose(SSNum)

        ' The package is chosen from totals for the whole file. For example, two TE rows send the
        ' offense to OPackage5, three receivers with one TE send it to OPackage3, and otherwise it
        ' goes to OPackage1. Empty slots keep the team's existing value.
        For C = 0 To 10
            If NumTE > 1 Then
                If CPackage(C) <> 0 Then Team.OPackage5(C) = CPackage(C)
            ElseIf NumWR > 2 Then
                If CPackage(C) <> 0 Then Team.OPackage3(C) = CPackage(C)
            Else
                If CPackage(C) <> 0 Then Team.OPackage1(C) = CPackage(C)
            End If

            ' With four or more linebackers the three-man-front layout is used: slot 2 gets the
            ' right end, slot 3 the first linebacker and slot 4 the extra linebacker. A DE, NT,
            ' DE, LB, LB, LB, LB lineup gives slots 0 to 6 as end, tackle, end, LB4, LB11, LB5,
            ' LB6, and DPackage(2) is not used.
            If NumLB >= 4 Then
                If C = 2 Or C = 3 Then
                    If DPackage(C + 1) <> 0 Then Team.DPackage1(C) = DPackage(C + 1)
                ElseIf C = 4 Then
                    If DPackage(11) <> 0 Then Team.DPackage1(C) = DPackage(11)
                Else
                    If DPackage(C) <> 0 Then Team.DPackage1(C) = DPackage(C)
                End If
            Else
                ' Otherwise slots 0 to 10 copy straight into DPackage2; slot 11 is read only in
                ' the branch above.
                If DPackage(C) <> 0 Then Team.DPackage2(C) = DPackage(C)
            End If
        Next C
        FilePut(TeamNum, Team, Tm)
    End Sub

    ''' <summary>
    ''' Returns the player record number from TeamPlayers at the first index from 1 to 100 whose
    ''' trimmed key equals c, or 0 when c is blank or nothing matches. CodeList receives the
    ''' caller's PlayerNames array directly, so the indexes stay aligned with TeamPlayers. Only
    ''' outer whitespace is trimmed, so the joined key must match exactly inside.
    ''' </summary>
    Private Function FindStarter(ByVal c As String, ByVal TeamPlayers() As Short, ByVal ParamArray CodeList() As String) As Short
        Dim X As Short

        FindStarter = 0
        If c.Trim = "" Then
            Exit Function
        Else
            For X = 1 To 100
                If c.Trim = CodeList(X).Trim Then
                    FindStarter = TeamPlayers(X)
                    Exit For
                End If
            Next X
        End If

    End Function

    ''' <summary>
    ''' Maps a header caption, in any letter case, to a stat index: LAST 1, FIRST 2, TEAM 3, POS
    ''' START 4, and 0 for anything else. Recognised captions are also flagged in StatsFound.
    ''' </summary>
    Private Function FindStatsNumberValue(ByVal s As String) As Short
        Dim Temp As String

        FindStatsNumberValue = 0
        Temp = UCase(s)

        If Temp = "LAST" Then
            FindStatsNumberValue = 1
        ElseIf Temp = "FIRST" Then
            FindStatsNumberValue = 2
        ElseIf Temp = "TEAM" Then
            FindStatsNumberValue = 3
        ElseIf Temp = "POS START" Then
            FindStatsNumberValue = 4
        End If

        If FindStatsNumberValue <> 0 Then
            StatsFound(FindStatsNumberValue) = True
        End If

    End Function

#Region ": Forwards Click Events :"

    ''' <summary>
    ''' Triggers the eleven forward buttons in a fixed order, from btnForward through btnForward10,
    ''' each running its own click handler.
    ''' </summary>
    Private Sub btnForwardAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForwardAll.Click
        btnForward.PerformClick()
        btnForward1.PerformClick()
        btnForward2.PerformClick()
        btnForward3.PerformClick()
        btnForward4.PerformClick()
        btnForward5.PerformClick()

        btnForward6.PerformClick()
        btnForward7.PerformClick()
        btnForward8.PerformClick()
        btnForward9.PerformClick()
        btnForward10.PerformClick()
    End Sub

#End Region

End Class
