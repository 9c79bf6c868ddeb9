''' <summary>
''' Updates the status code each player record holds for the current league, after a chosen number
''' of games, either for the current team's roster or for every record in the player file.
''' btnSet_Click reads the chosen options, loads each record into the shared Player structure,
''' counts numeric codes "1" to "5" down by the number of games, and writes the record back to the
''' same position. The SetIt flag links the handlers: Load clears it, btnSet_Click sets it, and
''' mnuExit_Click uses it to decide whether to offer to run the update before closing.
''' </summary>
Public Class frmRestPlayers

    ''' <summary>
    ''' False after Load and True once btnSet_Click has finished, whether or not any record changed.
    ''' </summary>
    Dim SetIt As Boolean

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' The prompt appears only if the update has not run since the form loaded. PerformClick
        ' runs btnSet_Click to completion before Me.Close, so the records are written before the
        ' form closes.
        If SetIt = False Then
            Dim response As Short
            response = MsgBox("Save before leaving?", MsgBoxStyle.YesNo, "Save Changes?")
            If response = vbYes Then
                btnSet.PerformClick()
            End If
        End If
        Me.Close()

    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim i As Short
        Dim Ch1 As String
        ' Holds 1 to 4 for that many games, or 5 for the "all" option. If no game option is
        ' checked it stays 0, no case of the Select Case LastGame below matches, and each status
        ' is written back unchanged.
        Dim LastGame As Integer
        Me.Cursor = Cursors.WaitCursor
        If rdo1Game.Checked Then LastGame = 1
        If rdo2Game.Checked Then LastGame = 2
        If rdo3Game.Checked Then LastGame = 3
        If rdo4Game.Checked Then LastGame = 4
        If rdoAllGame.Checked Then LastGame = 5

        ' The team and all-records checks are separate If blocks. If neither option is checked, no
        ' record is touched, yet SetIt still becomes True.
        If rdoRestTeam.Checked Then
            ProgressBar1.Maximum = 100
            ' Loads the current team into the shared Team structure. Slots 1 to 100 of
            ' Team.Players hold player record numbers, and 0 marks an empty slot, which is
            ' skipped.
            FileGet(TeamNum, Team, TeamCurrentRecord)
            For i = 1 To 100
                ProgressBar1.Value = i
                If Team.Players(i) <> 0 Then
                    FileGet(PlayerNum, Player, Team.Players(i))
                    ' LeagueCurrentRecord chooses which of the five status fields is read here and
                    ' written below. For a value outside 1 to 5 neither happens, and the record is
                    ' written back as it was read.
                    Select Case LeagueCurrentRecord
                        Case 1
                            Ch1 = Player.League1Status
                        Case 2
                            Ch1 = Player.League2Status
                        Case 3
                            Ch1 = Player.League3Status
                        Case 4
                            Ch1 = Player.League4Status
                        Case 5
                            Ch1 = Player.League5Status
                    End Select
                    ' A numeric code drops by LastGame, and any code that would reach zero or less
                    ' becomes "N". For example, "4" with LastGame 2 becomes "2", while "2" with
                    ' LastGame 2 becomes "N". "A", "N", "S" and any unlisted code are left as they
                    ' are.
                    Select Case LastGame
                        Case 1
                            Select Case Ch1
                                Case "A", "N", "S"
                                    Ch1 = Ch1
                                Case "1"
                                    Ch1 = "N"
                                Case "2"
                                    Ch1 = "1"
                                Case "3"
                                    Ch1 = "2"
                                Case "4"
                                    Ch1 = "3"
                                Case "5"
                                    Ch1 = "4"
                            End Select
                        Case 2
                            Select Case Ch1
                                Case "A", "N", "S"
                                    Ch1 = Ch1
                                Case "1", "2"
                                    Ch1 = "N"
                                Case "3"
                                    Ch1 = "1"
                                Case "4"
                                    Ch1 = "2"
                                Case "5"
                                    Ch1 = "3"
                            End Select
                        Case 3
                            Select Case Ch1
                                Case "A", "N", "S"
                                    Ch1 = Ch1
                                Case "1", "2", "3"
                                    Ch1 = "N"
                                Case "4"
                                    Ch1 = "1"
                                Case "5"
                                    Ch1 = "2"
                            End Select
                        Case 4
                            Select Case Ch1
                                Case "A", "N", "S"
                                    Ch1 = Ch1
                                Case "1", "2", "3", "4"
                                    Ch1 = "N"
                                Case "5"
                                    Ch1 = "1"
                            End Select
                        ' The "all" option sets "S" and every numeric code to "N", while options 1
                        ' to 4 keep "S". Only "A", "N" and unlisted codes survive.
                        Case 5
                            Select Case Ch1
                                Case "A", "N"
                                    Ch1 = Ch1
                                Case "1", "2", "3", "4", "5", "S"
                                    Ch1 = "N"
                            End Select
                    End Select
                    ' Writes the new code back into the same league field it was read from.
                    Select Case LeagueCurrentRecord
                        Case 1
                            Player.League1Status = Ch1
                        Case 2
                            Player.League2Status = Ch1
                        Case 3
                            Player.League3Status = Ch1
                        Case 4
                            Player.League4Status = Ch1
                        Case 5
                            Player.League5Status = Ch1
                    End Select
                    ' Writes the record back at the record number taken from the roster slot,
                    ' replacing the copy that was read.
                    FilePut(PlayerNum, Player, Team.Players(i))
                End If
            Next
        End If

        If rdoRestAll.Checked Then
            ' Walks every record from 1 to PlayerLastRecord, including players on no team. With
            ' zero records the loop does not run.
            ProgressBar1.Maximum = PlayerLastRecord
            For i = 1 To CShort(PlayerLastRecord)
                ProgressBar1.Value = i
                FileGet(PlayerNum, Player, i)
                Select Case LeagueCurrentRecord
                    Case 1
                        Ch1 = Player.League1Status
                    Case 2
                        Ch1 = Player.League2Status
                    Case 3
                        Ch1 = Player.League3Status
                    Case 4
                        Ch1 = Player.League4Status
                    Case 5
                        Ch1 = Player.League5Status
                End Select
                ' Uses the same countdown table as the team branch, so any change to the rules has
                ' to be made in both places.
                Select Case LastGame
                    Case 1
                        Select Case Ch1
                            Case "A", "N", "S"
                                Ch1 = Ch1
                            Case "1"
                                Ch1 = "N"
                            Case "2"
                                Ch1 = "1"
                            Case "3"
                                Ch1 = "2"
                            Case "4"
                                Ch1 = "3"
                            Case "5"
                                Ch1 = "4"
                        End Select
                    Case 2
                        Select Case Ch1
                            Case "A", "N", "S"
                                Ch1 = Ch1
                            Case "1", "2"
                                Ch1 = "N"
                            Case "3"
                                Ch1 = "1"
                            Case "4"
                                Ch1 = "2"
                            Case "5"
                                Ch1 = "3"
                        End Select
                    Case 3
                        Select Case Ch1
                            Case "A", "N", "S"
                                Ch1 = Ch1
                            Case "1", "2", "3"
                                Ch1 = "N"
                            Case "4"
                                Ch1 = "1"
                            Case "5"
                                Ch1 = "2"
                        End Select
                    Case 4
                        Select Case Ch1
                            Case "A", "N", "S"
                                Ch1 = Ch1
                            Case "1", "2", "3", "4"
                                Ch1 = "N"
                            Case "5"
                                Ch1 = "1"
                        End Select
                    Case 5
                        Select Case Ch1
                            Case "A", "N"
                                Ch1 = Ch1
                            Case "1", "2", "3", "4", "5", "S"
                                Ch1 = "N"
                        End Select
                End Select
                Select Case LeagueCurrentRecord
                    Case 1
                        Player.League1Status = Ch1
                    Case 2
                        Player.League2Status = Ch1
                    Case 3
                        Player.League3Status = Ch1
                    Case 4
                        Player.League4Status = Ch1
                    Case 5
                        Player.League5Status = Ch1
                End Select
                ' Writes the record back at the same position i that it was read from.
                FilePut(PlayerNum, Player, i)
            Next
        End If
        ' Marks the update as done, so mnuExit_Click closes without prompting.
        SetIt = True
        ' Resets the progress bar so it shows empty after either branch.
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears SetIt each time the form loads, so every new opening prompts on exit until the update
    ''' is run again.
    ''' </summary>
    Private Sub frmRestPlayers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rest Players
        SetIt = False
    End Sub
End Class
