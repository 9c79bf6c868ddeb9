' Builds three text reports of the players still available in the current league and opens the
' player editor for a chosen draft entry. Each report loads the league record for its header,
' scans every player record from 1 to PlayerLastRecord with FileGet, and keeps a player only when
' that league's status field is "A". Rows go into the shared txt string, which is shown in txt1
' and then written wherever the user picks in SaveFileDialog1. The reports rely on shared state
' set up outside these handlers: LeagueNum and PlayerNum must be open file numbers,
' LeagueCurrentRecord selects one of five leagues, and PlayerRanker is indexed by player record
' number.
Option Strict Off
Option Explicit On 

Imports System
Imports Microsoft.VisualBasic
Imports System.Math
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

    '***********************************************************
    '*
    '* Edit Current Draft Selection
    '*
    '***********************************************************
    Private Sub btnEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEdit.Click

        ' The editor is created before the selection check, so the early exit has to dispose it
        ' too.
        Dim Editer As New frmPlayerEditor

        If List1.SelectedIndex > -1 Then
            ' The List1 index is turned into a record number by offset, e.g. StartPlayerList 40
            ' and index 3 give record 43; List1 wins when both lists have a selection.
            PlayerCurrentRecord = StartPlayerList + List1.SelectedIndex

        ElseIf List2.SelectedIndex > -1 Then
            ' List2 is zero-based while Team.Players is read from 1, so index 0 picks Players(1).
            PlayerCurrentRecord = TeamBritero.Team.Players(List2.SelectedIndex + 1)
        Else
            MsgBox("Please select a player to display, first.")
            Editer.Dispose()
            Exit Sub
        End If

        ' PlayerCurrentRecord is the only value this handler prepares before the modal editor
        ' opens, so it must be set first.
        Editer.ShowDialog()
        Editer.Dispose()

    End Sub

    Private Sub mnuTextRookiesAlphabetical_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTextRookiesAlphabetical.Click
        ' Maximum is one past PlayerLastRecord, so setting Value to each record number in the loop
        ' stays in range.
        ProgressBar1.Maximum = PlayerLastRecord + 1

        Dim PlyrPosLookup As String
        Dim PlyrMax As Integer
        Dim i As Integer
        Dim PlyrCount As Integer
        Dim FileName As String
        Dim SaveIt As Integer


        ' The league record is read only to put its name in the header.
        FileGet(LeagueNum, League, LeagueCurrentRecord)

        txt = ""
        ' PlyrCount is still 0 here, so the header number is always Str(1), which is " 1".
        txt = "Player Pool...File " & Str(PlyrCount + 1) & " for " & League.LeagueName & "  " & vbCrLf


        txt = txt & "   Last Name       First Name  Pos   Age  x  A  B  C  D  E  Pro  Draft  Eval" & vbCrLf


        PlyrMax = PlayerLastRecord
        For i = 1 To PlyrMax
            Me.ProgressBar1.Value = i

            FileGet(PlayerNum, Player, i)

            ' LeagueCurrentRecord picks which of the five status fields is tested; with any other
            ' value no case runs and PlyrPosLookup keeps its last value, which starts as Nothing
            ' and compares unequal to "->".
            Select Case LeagueCurrentRecord
                Case 1
                    If Player.League1Status <> "A" Then
                        PlyrPosLookup = "->"
                    Else : PlyrPosLookup = "  "
                    End If
                Case 2
                    If Player.League2Status <> "A" Then
                        PlyrPosLookup = "->"
                    Else : PlyrPosLookup = "  "
                    End If
                Case 3
                    If Player.League3Status <> "A" Then
                        PlyrPosLookup = "->"
                    Else : PlyrPosLookup = "  "
                    End If
                Case 4
                    If Player.League4Status <> "A" Then
                        PlyrPosLookup = "->"
                    Else : PlyrPosLookup = "  "
                    End If
                Case 5
                    If Player.League5Status <> "A" Then
                        PlyrPosLookup = "->"
                    Else : PlyrPosLookup = "  "
                    End If
            End Select

            ' "->" marks a player whose status is not "A", and that player is skipped.
            If PlyrPosLookup <> "->" Then
                PlyrCount = PlyrCount + 1
                ' Str puts a leading space before non-negative numbers, so Str(7) is " 7" and
                ' Space(3) pads it to five characters, while " 123" gets one space; PlayerRanker
                ' is read by record number i, not by row number.
                txt = txt & Str(PlyrCount) & Space(5 - Len(Str(PlyrCount))) & Player.LastName & " " & _
                    Player.Nickname & " " & Player.Position1 & " " & Player.Position2 & " " & _
                    Player.Age & "   " & Player.RatingX(0).ToString & " " & _
                     Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & _
                    Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & _
                    Player.NFLTeam & "  " & Player.Draft & "  " & PlayerRanker(i).ToString & vbCrLf

            End If
        Next

        ' The default name joins the league number and the count of listed players, e.g. league 2
        ' with 37 players gives ROOKIE237.TXT.
        FileName = GlobalBritero.FilePath & "ROOKIE" & LTrim(LeagueCurrentRecord) & LTrim(PlyrCount) & ".TXT"

        If SaveIt Then
            FileClose(SaveIt)
        End If

        ' FreeFile hands back a file number not already in use, so the output file does not clash
        ' with the league and player files.
        SaveIt = FreeFile()

        ' The report is shown even if the user cancels the save, and the file is written from
        ' txt1.Text.
        Me.txt1.Text = txt

        Me.SaveFileDialog1.FileName = FileName
        Me.SaveFileDialog1.Filter = "TXT|*.TXT"

        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = Me.SaveFileDialog1.FileName

            FileOpen(SaveIt, FileName, OpenMode.Output, OpenAccess.Write)
            ' Print writes the text as is, without adding a line ending after it.
            Print(SaveIt, txt1.Text)
            FileClose(SaveIt)
        End If


        ' Resetting the bar shows that the report is finished.
        ProgressBar1.Value = 0

    End Sub

    Private Sub mnuTextRookiesPosition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTextRookiesPosition.Click
        ' Fourteen steps match the fourteen position codes in the outer loop.
        ProgressBar1.Maximum = 14

        Dim PlyrPosLookup As String
        Dim PlyrMax As Integer
        Dim i As Integer
        Dim PlyrCount As Integer
        Dim FileName As String
        Dim SaveIt As Integer
        Dim t As Short
        Dim PositionLookup As String

        FileGet(LeagueNum, League, LeagueCurrentRecord)

        txt = ""
        txt = "Player Pool by Position...File " & Str(PlyrCount + 1) & " for " & League.LeagueName & "  " & DateTime.Now & vbCrLf

        txt = txt & "   Last Name       First Name  Pos   Age  x  A  B  C  D  E  Pro  Draft  Eval" & vbCrLf

        ' Each position pass rescans every player record, so the player file is read fourteen
        ' times, and sections appear in the order of the cases.
        For t = 1 To 14
            Me.ProgressBar1.Value = t

            Select Case t
                Case 1
                    PositionLookup = "QB"
                Case 2
                    PositionLookup = "RB"
                Case 3
                    PositionLookup = "WR"
                Case 4
                    PositionLookup = "TE"
                Case 5
                    PositionLookup = "T"
                Case 6
                    PositionLookup = "G"
                Case 7
                    PositionLookup = "C"
                Case 8
                    PositionLookup = "DE"
                Case 9
                    PositionLookup = "DT"
                Case 10
                    PositionLookup = "LB"
                Case 11
                    PositionLookup = "CB"
                Case 12
                    PositionLookup = "S"
                Case 13
                    PositionLookup = "P"
                Case 14
                    PositionLookup = "K"
            End Select

            ' The heading is written even when no player matches that position.
            txt = txt & vbCrLf & PositionLookup & "-------------------------" & vbCrLf

            PlyrMax = PlayerLastRecord
            For i = 1 To PlyrMax
                FileGet(PlayerNum, Player, i)

                Select Case LeagueCurrentRecord
                    Case 1
                        ' Only the trimmed Position1 is compared, so each player lands under at
                        ' most one heading, and a primary position outside the fourteen codes is
                        ' never listed.
                        If Player.League1Status = "A" And Player.Position1.Trim = PositionLookup Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 2
                        If Player.League2Status = "A" And Player.Position1.Trim = PositionLookup Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 3
                        If Player.League3Status = "A" And Player.Position1.Trim = PositionLookup Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 4
                        If Player.League4Status = "A" And Player.Position1.Trim = PositionLookup Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 5
                        If Player.League5Status = "A" And Player.Position1.Trim = PositionLookup Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                End Select

                If PlyrPosLookup <> "->" Then
                    ' PlyrCount is not reset between sections, so row numbers run through the
                    ' whole report.
                    PlyrCount = PlyrCount + 1
                    txt = txt & Str(PlyrCount) & Space(5 - Len(Str(PlyrCount))) & Player.LastName & " " & _
                  Player.Nickname & " " & Player.Position1 & " " & Player.Position2 & " " & _
                  Player.Age & "   " & Player.RatingX(0).ToString & " " & _
                   Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & _
                  Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & _
                  Player.NFLTeam & "  " & Player.Draft & "  " & PlayerRanker(i).ToString & vbCrLf
                End If
            Next

        Next

        ' Unlike the alphabetical report, this default name carries no player count.
        FileName = GlobalBritero.FilePath & "ROOKPS" & LTrim(LeagueCurrentRecord) & ".TXT"

        If SaveIt Then
            FileClose(SaveIt)
        End If

        SaveIt = FreeFile()

        Me.txt1.Text = txt

        Me.SaveFileDialog1.FileName = FileName
        Me.SaveFileDialog1.Filter = "TXT|*.TXT"

        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = Me.SaveFileDialog1.FileName

            FileOpen(SaveIt, FileName, OpenMode.Output, OpenAccess.Write)
            Print(SaveIt, txt1.Text)
            FileClose(SaveIt)
        End If


        ProgressBar1.Value = 0
    End Sub

    Private Sub mnuTextRookiesDraft_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTextRookiesDraft.Click
        ' Ten passes cover rounds 1 through 9 and then one pass for undrafted players.
        ProgressBar1.Maximum = 10

        Dim PlyrPosLookup As String
        Dim PlyrMax As Integer
        Dim i As Integer
        Dim PlyrCount As Integer
        Dim FileName As String
        Dim SaveIt As Integer
        Dim t As Short
        Dim ie As Short


        FileGet(LeagueNum, League, LeagueCurrentRecord)

        txt = ""
        txt = "Player Pool by Draft Position...File " & Str(PlyrCount + 1) & " for " & League.LeagueName & "  " & DateTime.Now & vbCrLf

        txt = txt & "   Last Name       First Name  Pos   Age  x  A  B  C  D  E  Pro  Draft  Eval" & vbCrLf

        For t = 1 To 10
            Me.ProgressBar1.Value = t

            ' Pass 10 is mapped to round 0, so the undrafted section comes last.
            ie = t
            If ie = 10 Then
                ie = 0
                txt = txt & vbCrLf & "Players Available which were Undrafted-------------------------" & vbCrLf
            Else
                txt = txt & vbCrLf & "Players Available Drafted in Round " & ie.ToString & "-------------------------" & vbCrLf
            End If

            PlyrMax = PlayerLastRecord
            For i = 1 To PlyrMax
                FileGet(PlayerNum, Player, i)

                Select Case LeagueCurrentRecord
                    Case 1
                        ' Val reads the leading number of Draft and gives 0 for empty or
                        ' non-numeric text, so those players fall in the undrafted section; a
                        ' round above 9 matches no pass and is not listed.
                        If Player.League1Status = "A" And Val(Player.Draft) = ie Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 2
                        If Player.League2Status = "A" And Val(Player.Draft) = ie Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 3
                        If Player.League3Status = "A" And Val(Player.Draft) = ie Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 4
                        If Player.League4Status = "A" And Val(Player.Draft) = ie Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                    Case 5
                        If Player.League5Status = "A" And Val(Player.Draft) = ie Then
                            PlyrPosLookup = "  "
                        Else : PlyrPosLookup = "->"
                        End If
                End Select

                If PlyrPosLookup <> "->" Then
                    ' As in the position report, numbering carries on across all ten sections.
                    PlyrCount = PlyrCount + 1
                    txt = txt & Str(PlyrCount) & Space(5 - Len(Str(PlyrCount))) & Player.LastName & " " & _
                  Player.Nickname & " " & Player.Position1 & " " & Player.Position2 & " " & _
                  Player.Age & "   " & Player.RatingX(0).ToString & " " & _
                   Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & _
                  Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & _
                  Player.NFLTeam & "  " & Player.Draft & "  " & PlayerRanker(i).ToString & vbCrLf
                End If
            Next

        Next

        ' The default name depends only on the league number, so a later save suggests the same
        ' file.
        FileName = GlobalBritero.FilePath & "ROOKDR" & LTrim(LeagueCurrentRecord) & ".TXT"

        If SaveIt Then
            FileClose(SaveIt)
        End If

        SaveIt = FreeFile()

        Me.txt1.Text = txt

        Me.SaveFileDialog1.FileName = FileName
        Me.SaveFileDialog1.Filter = "TXT|*.TXT"

        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = Me.SaveFileDialog1.FileName

            FileOpen(SaveIt, FileName, OpenMode.Output, OpenAccess.Write)
            Print(SaveIt, txt1.Text)
            FileClose(SaveIt)
        End If

        ' The bar goes back to zero once the save choice has been handled.
        ProgressBar1.Value = 0
    End Sub

End Class
