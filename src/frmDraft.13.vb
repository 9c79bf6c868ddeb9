' These form handlers work on fixed-length records in random-access files through shared record
' buffers (TeamBritero.Team, PlayerBritero2006.Player, IEPlatoonBritero.IEPlatoon) and file
' numbers held outside this class. DisplayPositions lists the roster of the team currently in the
' Team buffer, filtered by a position-group code. btnSave_Click re-reads the current team record,
' overwrites its stadium and weather fields from the controls and writes it back. The platoon
' import rebuilds all 56 team records from a .PLT file and uses each player's status field for the
' current league to keep a player from being placed on two teams. The preview handler joins roster
' text for all 56 teams and sends it to PrintDocument1.
Option Strict Off
Option Explicit On
Partial Public Class frmDraft
	Inherits System.Windows.Forms.Form
	
	'Character for printer
	
	'Default Page Settings of the Printer
	
    Private Sub btnAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAll.Click
        ' Code 10 is the only case that accepts any position, so the list shows the whole roster.
        DisplayPositions(10)
    End Sub
	
	''' <summary>
	''' x picks a position group: 0 offensive line, 1 QB, 2 RB, 3 WR, 4 TE, 5 defensive line, 6 LB,
	''' 7 defensive backs, 8 P, 9 K and 10 everyone. Any other value fills the list with blank
	''' lines. List2 always gets exactly 100 items, one per roster slot, so list index i-1 lines up
	''' with Players(i).
	''' </summary>
	Sub DisplayPositions(ByVal x As Short)
		List2.Items.Clear()
		
		For i As Short = 1 To 100
			Dim DidInclude As String = "N"
			Dim PrintLine As String
			' An empty slot holds player number 0. It skips the file read and jumps to the label
			' with "N", which adds a blank line.
			If TeamBritero.Team.Players(i) = 0 Then DidInclude = "N" : GoTo endlooptop
			
			
			' Loads the player whose record number is stored in slot i into the shared Player
			' buffer, which the rest of this pass reads.
			FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(i))
			With PlayerBritero2006.Player

                Select Case x
                    Case 0
                        ' Trim lets a padded value such as "T " match "T".
                        If Trim((.Position1)) = "T" Or Trim((.Position1)) = "G" Or Trim((.Position1)) = "C" Or Trim((.Position1)) = "OL" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 1
                        If Trim((.Position1)) = "QB" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 2
                        If Trim((.Position1)) = "RB" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 3
                        If Trim((.Position1)) = "WR" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 4
                        If Trim((.Position1)) = "TE" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 5
                        If Trim((.Position1)) = "DE" Or Trim((.Position1)) = "DT" Or Trim((.Position1)) = "DL" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 6
                        If Trim((.Position1)) = "LB" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 7
                        If Trim((.Position1)) = "CB" Or Trim((.Position1)) = "S" Or Trim((.Position1)) = "DB" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 8
                        If Trim((.Position1)) = "P" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 9
                        If Trim((.Position1)) = "K" Then
                            DidInclude = "Y"
							GoTo EndLoopTop
                        End If
                    Case 10
                        DidInclude = "Y"
						GoTo EndLoopTop

					' Unknown codes jump straight to the label with DidInclude still "N".
					Case Else
                        GoTo EndLoopTop
                End Select
			End With
			
			' Reached only when the chosen group did not match. Every match jumps past this reset.
			DidInclude = "N"
EndLoopTop: 
			If DidInclude = "Y" Then
				' Example: FirstName "Abc", LastName "Def", Position1 "QB" gives "A.Def QB  "
				' followed by the first entry of each of the six rating arrays and the injury
				' value.
				PrintLine = Mid(PlayerBritero2006.Player.FirstName, 1, 1) & "." & PlayerBritero2006.Player.LastName & " " & PlayerBritero2006.Player.Position1 & "  " & PlayerBritero2006.Player.RatingX(0).ToString & " " & PlayerBritero2006.Player.RatingA(0).ToString & " " & PlayerBritero2006.Player.RatingB(0).ToString & " " & PlayerBritero2006.Player.RatingC(0).ToString & " " & PlayerBritero2006.Player.RatingD(0).ToString & " " & PlayerBritero2006.Player.RatingE(0).ToString & " " & PlayerBritero2006.Player.Injury
			Else
				PrintLine = ""
			End If
			' Blank strings are added as well, so the slot-to-index alignment holds.
			List2.Items.Add(PrintLine)
			
		Next i
		
		Label2.Text = "Name               Pos A B C D E Inj"
		
	End Sub
	
	Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
		' Re-reads the current team record before editing. Fields this form does not show, such as
		' the roster and packages, are then written back as stored rather than from whatever the
		' shared buffer last held.
		FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
		
		
		With TeamBritero.Team
			.TeamInitials = Trim(txtTeamInitials.Text)
			.Stadium = Trim(txtStadium.Text)
			' SelectedIndex is stored as is, so -1 is saved when nothing is selected.
			.Turf = cboTurf.SelectedIndex
			.Hot = cboHot.SelectedIndex
			.Cold = cboCold.SelectedIndex
			.Precipitation = cboPrecipitation.SelectedIndex
			.Wind = cboWind.SelectedIndex
		End With
		
		' Writes back to the same record number that was read.
		FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
	End Sub
	
	Private Sub MenuItem14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem14.Click
		Help.ShowHelp((Me), HelpProvider1.HelpNamespace)
	End Sub
	
	''' <summary>
	''' For each team record 1 to 56, this checks the platoon record's league and team number and
	''' releases the team's current players. It then claims the imported players, copies the
	''' packages when every player was placed, and copies the name, colour and weather fields.
	''' Answering No to a mismatch prompt stops the loop, and teams already processed stay as
	''' written.
	''' </summary>
	Private Sub mnuImportAllFromPlatoon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImportAllFromPlatoon.Click
		Dim i As Short
		Dim j As Short
		Dim MissingPlayers As Short
		Dim NCount As Short
        Dim TestRecords As Short
		Dim MyResponse As Long
		
		'Open the File Used for Save
		OpenFileDialog1.Filter = "Platoon Files|*.PLT"
		If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
		IEPlatoonBritero.IEPlatoonFile = OpenFileDialog1.FileName
		
		'Open the File
		If IEPlatoonBritero.IEPlatoonNum Then FileClose(IEPlatoonBritero.IEPlatoonNum)
		IEPlatoonBritero.IEPlatoonNum = FreeFile
		' The record length is the byte size of the IEPlatoon structure. Random mode uses it to
		' find record n.
		IEPlatoonBritero.IEPlatoonLen = Len(IEPlatoonBritero.IEPlatoon)
		FileOpen(IEPlatoonBritero.IEPlatoonNum, IEPlatoonBritero.IEPlatoonFile, OpenMode.Random, OpenAccess.ReadWrite, , IEPlatoonBritero.IEPlatoonLen)
		
		
        ' The "/" division yields a Double that is rounded into a Short. For example, a length of
        ' 55.6 records rounds to 56 and passes the check below.
        TestRecords = FileLen(IEPlatoonBritero.IEPlatoonFile) / IEPlatoonBritero.IEPlatoonLen
		
		' A full import needs one record for each of the 56 teams.
		If TestRecords < 56 Then
			MsgBox("This file does not contain an entire league's information.")
            Exit Sub
		End If

		ProgressBar1.Maximum = 56

        For i = 1 To 56
            MissingPlayers = 0
            FileGet(IEPlatoonBritero.IEPlatoonNum, IEPlatoonBritero.IEPlatoon, i)

            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Value = i
            With IEPlatoonBritero.IEPlatoon
                ' The stored league must equal the current league record number. Yes continues
                ' with this record anyway.
                If .League <> LeagueBritero.LeagueCurrentRecord Then
                    MyResponse = MsgBox("This file was made for team " & Trim(.TeamName) & " in league " & Trim(.League) & ". Do you still want to import?", MsgBoxStyle.YesNo, "Import doesn't match")
                    Me.Cursor = Cursors.Default
                    If MyResponse = MsgBoxResult.No Then Exit Sub
                End If

                ' The record's position in the file must equal the team number stored inside it.
                If .TeamNumber <> i Then
                    MyResponse = MsgBox("This file was made for team " & Trim(.TeamName) & " in league " & Trim(.League) & ". Do you still want to import?", MsgBoxStyle.YesNo, "Import doesn't match")
                    Me.Cursor = Cursors.Default
                    If MyResponse = MsgBoxResult.No Then Exit Sub
                End If
            End With

            ' On the first pass only, every player in the player file is set to "A" for the
            ' current league. After that, an "N" can only come from a team claimed earlier in this
            ' same import.
            If i = 1 Then
                For j = 1 To PlayerBritero2006.PlayerLastRecord
                    FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, j)
                    ' Only leagues 1 to 5 have a status field. Any other league number leaves the
                    ' player unchanged, but he is still written back.
                    Select Case LeagueBritero.LeagueCurrentRecord
                        Case 1
                            Player.League1Status = "A"
                        Case 2
                            Player.League2Status = "A"
                        Case 3
                            Player.League3Status = "A"
                        Case 4
                            Player.League4Status = "A"
                        Case 5
                            Player.League5Status = "A"
                    End Select
                    FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, j)
                Next j


            End If
            FileGet(TeamBritero.TeamNum, TeamBritero.Team, i)

            ' Each player on team i is set back to "A", unless an earlier team of this import has
            ' claimed him ("N"), and every slot is cleared before the imported roster fills it.
            For j = 1 To 100
                If TeamBritero.Team.Players(j) Then
                    FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(j))
                        Select Case LeagueBritero.LeagueCurrentRecord
                            Case 1
                                If Trim(Player.League1Status) <> "N" Then Player.League1Status = "A"
                            Case 2
                                If Trim(Player.League2Status) <> "N" Then Player.League2Status = "A"
                            Case 3
                                If Trim(Player.League3Status) <> "N" Then Player.League3Status = "A"
                            Case 4
                                If Trim(Player.League4Status) <> "N" Then Player.League4Status = "A"
                            Case 5
                                If Trim(Player.League5Status) <> "N" Then Player.League5Status = "A"
                        End Select
                    FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(j))
                End If
                ' Every slot is zeroed, including empty ones, so any slot the platoon record
                ' leaves empty ends up 0.
                TeamBritero.Team.Players(j) = 0
            Next j
            ' The emptied roster is saved before the imported players are placed.
            FilePut(TeamBritero.TeamNum, TeamBritero.Team, (i))

            FileGet(IEPlatoonBritero.IEPlatoonNum, IEPlatoonBritero.IEPlatoon, i)

            For j = 1 To 100
                ' A player is placed only if his status for the current league is "A". He is then
                ' set to "N", so a later team listing him is refused. Example: if teams 3 and 7
                ' both list player 412, team 3 gets him, and team 7's slot j stays 0 with a
                ' message shown.
                If IEPlatoonBritero.IEPlatoon.Players(j) Then
                    NCount = 0
                    FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, IEPlatoonBritero.IEPlatoon.Players(j))

                    Select Case LeagueBritero.LeagueCurrentRecord
                        Case 1
                            If Trim(Player.League1Status) = "A" Then NCount = 1 : Player.League1Status = "N"
                        Case 2
                            If Trim(Player.League2Status) = "A" Then NCount = 1 : Player.League2Status = "N"
                        Case 3
                            If Trim(Player.League3Status) = "A" Then NCount = 1 : Player.League3Status = "N"
                        Case 4
                            If Trim(Player.League4Status) = "A" Then NCount = 1 : Player.League4Status = "N"
                        Case 5
                            If Trim(Player.League5Status) = "A" Then NCount = 1 : Player.League5Status = "N"
                    End Select

                    ' The player record is written back whether or not his status changed.
                    FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, IEPlatoonBritero.IEPlatoon.Players(j))
                    If NCount = 1 Then
                        ' The imported player keeps the same slot index j that he had in the
                        ' platoon record.
                        TeamBritero.Team.Players(j) = IEPlatoonBritero.IEPlatoon.Players(j)
                    Else
                        MsgBox("Player " & Player.LastName & " is already on another team.")
                        MissingPlayers = 1
                    End If
                End If
            Next j

            ' Packages and backups are copied only when every listed player was placed. Otherwise
            ' the team keeps the packages read from its own record, since those were not cleared.
            If MissingPlayers = 0 Then
                TeamBritero.Team.InitialDefense = IEPlatoonBritero.IEPlatoon.InitialDefense
                TeamBritero.Team.InitialOffense = IEPlatoonBritero.IEPlatoon.InitialOffense

                ' Indexes 0 to 10 give eleven entries per package and per backup list.
                For j = 0 To 10
                    TeamBritero.Team.OPackage1(j) = IEPlatoonBritero.IEPlatoon.OPackage1(j)
                    TeamBritero.Team.OPackage2(j) = IEPlatoonBritero.IEPlatoon.OPackage2(j)
                    TeamBritero.Team.OPackage3(j) = IEPlatoonBritero.IEPlatoon.OPackage3(j)
                    TeamBritero.Team.OPackage4(j) = IEPlatoonBritero.IEPlatoon.OPackage4(j)
                    TeamBritero.Team.OPackage5(j) = IEPlatoonBritero.IEPlatoon.OPackage5(j)
                    TeamBritero.Team.DPackage1(j) = IEPlatoonBritero.IEPlatoon.DPackage1(j)
                    TeamBritero.Team.DPackage2(j) = IEPlatoonBritero.IEPlatoon.DPackage2(j)
                    TeamBritero.Team.DPackage3(j) = IEPlatoonBritero.IEPlatoon.DPackage3(j)
                    TeamBritero.Team.DPackage4(j) = IEPlatoonBritero.IEPlatoon.DPackage4(j)
                    TeamBritero.Team.DPackage5(j) = IEPlatoonBritero.IEPlatoon.DPackage5(j)
                    TeamBritero.Team.KORetPackage(j) = IEPlatoonBritero.IEPlatoon.KORetPackage(j)
                    TeamBritero.Team.PTRetPackage(j) = IEPlatoonBritero.IEPlatoon.PTRetPackage(j)
                    TeamBritero.Team.KOPackage(j) = IEPlatoonBritero.IEPlatoon.KOPackage(j)
                    TeamBritero.Team.PTPackage(j) = IEPlatoonBritero.IEPlatoon.PTPackage(j)
                    TeamBritero.Team.FieldGoal(j) = IEPlatoonBritero.IEPlatoon.FieldGoal(j)
                    TeamBritero.Team.OBackups(j) = IEPlatoonBritero.IEPlatoon.OBackups(j)
                    TeamBritero.Team.DBackups(j) = IEPlatoonBritero.IEPlatoon.DBackups(j)
                    TeamBritero.Team.SBackups(j) = IEPlatoonBritero.IEPlatoon.SBackups(j)
                Next
            End If

            ' Name, colours, stadium, initials, weather and turf are copied even when players were
            ' missing.
            TeamBritero.Team.TeamName = IEPlatoonBritero.IEPlatoon.TeamName
            TeamBritero.Team.NewKolor = IEPlatoonBritero.IEPlatoon.NewKolor
            TeamBritero.Team.NewKolor2 = IEPlatoonBritero.IEPlatoon.NewKolor2
            TeamBritero.Team.Stadium = IEPlatoonBritero.IEPlatoon.Stadium
            TeamBritero.Team.TeamInitials = IEPlatoonBritero.IEPlatoon.TeamInitials
            TeamBritero.Team.Hot = IEPlatoonBritero.IEPlatoon.Hot
            TeamBritero.Team.Cold = IEPlatoonBritero.IEPlatoon.Cold
            TeamBritero.Team.Precipitation = IEPlatoonBritero.IEPlatoon.Precipitation
            TeamBritero.Team.Wind = IEPlatoonBritero.IEPlatoon.Wind
            TeamBritero.Team.Turf = IEPlatoonBritero.IEPlatoon.Turf
            TeamBritero.Team.Kolor = IEPlatoonBritero.IEPlatoon.Kolor
            TeamBritero.Team.Kolor2 = IEPlatoonBritero.IEPlatoon.Kolor2
            FilePut(TeamBritero.TeamNum, TeamBritero.Team, i)

		Next
		
		' The refresh and the cursor and progress-bar resets below run only after all 56 teams
		' complete. An early Exit Sub skips them.
		ShowTeam()
		ShowPlayers()
		
		Me.Cursor = Cursors.Default
		
		ProgressBar1.Value = 0
		
		MsgBox("Import Complete")
		
	End Sub
	
	
	''' <summary>
	''' Builds the combined roster text for teams 1 to 56 by calling PrepareRosterText, shows the
	''' progress bar while doing so, then opens a print preview of the result.
	''' </summary>
	Private Sub mnuPrintRostersAllPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintRostersAllPreview.Click
		Dim i As Short
		
		ProgressBar1.Maximum = 56
		txt1.Clear()
		
		For i = 1 To 56
            ProgressBar1.Value = i
            txt = ""
			txt1.Text = txt1.Text & PrepareRosterText(i)
		Next
		
		'Places The Character String into a Variable
		StringToPrint = txt1.Text
		
		' The preview opens only when at least some roster text was produced.
		If StringToPrint <> "" Then
			
			Try
				'sets the default page characteristics from the setup dialog
				PrintDocument1.DefaultPageSettings = PrintPageSettings
				PrintDocument1.DefaultPageSettings = PrintPageSettings

				' Uses whatever printer was last chosen in PrintDialog1.
				PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
				
				'First Setting the Document to be shown in the Windows Print Preview
				PrintPreviewDialog1.Document = PrintDocument1
				
				'Then Showing the Window for the Print Preview
				PrintPreviewDialog1.ShowDialog()
				' Mono's preview leaves its own controller on the document; prints go to the printer again.
				PrintDocument1.PrintController = New Drawing.Printing.StandardPrintController
				
			Catch ex As Exception
				' Any exception from setting up or showing the preview is shown as a message, and
				' the progress bar is still reset below.
				MessageBox.Show(ex.Message)
			End Try
		End If
		
		ProgressBar1.Value = 0

	End Sub

End Class
