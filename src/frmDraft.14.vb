' Replaces the open league's team setup and rosters with the contents of an XML platoon file
' chosen by the user. The handler loads the file into an XmlDocument, copies 56 team names into
' the league record, and stops if the file's league number differs from the current league record.
' It then makes three passes over the random-access files: every player is reset to status "A"
' with salary "0" in the current league, every team record is rewritten and its roster cleared,
' and named teams get their rosters and 18 platoon packages rebuilt from the file's player codes.
' The code array filled in the first pass is what FindPlayer receives in the last pass, so the
' passes must run in this order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmDraft
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' The file must hold at least 56 TEAMDATA elements, each with every child read below; a named
	''' team also needs 100 PLAYERNUMBER entries carrying a SALARY attribute and 18 PLATOONS of 11
	''' PLATOON each. SelectSingleNode returns Nothing for a missing node, and reading InnerText
	''' from it then throws.
	''' </summary>
	Private Sub mnuImportAllFromXML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImportAllFromXML.Click
		
		Dim XMLFile As New Xml.XmlDocument
		' G is reused: it is a player record number in the release pass and a slot or entry index
		' in the team passes. D is the team record and XML team index, H is a roster slot, N is
		' the slot after the player just placed, and F scans records for a linked card.
		Dim D, F, G, H, N As Short
		Dim CodeNumber As String
		Dim I, J As Short
		' Slot G holds the trimmed code of player record G, so indexes match record numbers;
		' PlayerLastRecord must not exceed 3000.
		Dim StatusArr(3000) As String
		' ShowDialog returns DialogResult.OK, whose value is 1, when the user confirms a file.
		Dim Result As Long
		Dim PositionStr, Salary1 As String
		
		' PositionStr is never changed below, so the text box, clipboard and print string all
		' receive a single space.
		PositionStr = " "
		
		' Margins are in hundredths of an inch, so the bottom margin is 0.01 inch. They are set
		' before the dialog opens, so they apply even if the user cancels.
		With PrintPageSettings
			
			.Margins.Left = 0
			.Margins.Top = 0
			.Margins.Bottom = 1
			.Margins.Right = 0
			
		End With
		
		OpenFileDialog1.Filter = "XML Platoon Files|*.XPL"
		Result = OpenFileDialog1.ShowDialog()
		
		' The progress maximum and status text are set before Result is checked, so they change
		' even on cancel.
		tbProgressBar1.Maximum = 56
		tbTxt.Text = "Importing Team Information"
		
		If Result = 1 Then
			
			Me.Cursor = Cursors.WaitCursor
			
			IEPlatoonFile = OpenFileDialog1.FileName
			
			XMLFile.Load(IEPlatoonFile)
			
			' The current league record is read first so that the new team names land in an
			' up-to-date copy before it is written back.
			FileGet(LeagueNum, League, LeagueCurrentRecord)
			
			tbProgressBar1.Value = 1
			
			' XPath positions start at 1, so TEAMDATA[1] fills Team0Name and TEAMDATA[56] fills
			' Team55Name.
			League.Team0Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "1" & "]/TEAMNAME").InnerText.Trim
			League.Team1Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "2" & "]/TEAMNAME").InnerText.Trim
			League.Team2Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "3" & "]/TEAMNAME").InnerText.Trim
			League.Team3Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "4" & "]/TEAMNAME").InnerText.Trim
			League.Team4Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "5" & "]/TEAMNAME").InnerText.Trim
			League.Team5Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "6" & "]/TEAMNAME").InnerText.Trim
			League.Team6Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "7" & "]/TEAMNAME").InnerText.Trim
			League.Team7Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "8" & "]/TEAMNAME").InnerText.Trim
			League.Team8Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "9" & "]/TEAMNAME").InnerText.Trim
			League.Team9Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "10" & "]/TEAMNAME").InnerText.Trim
			League.Team10Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "11" & "]/TEAMNAME").InnerText.Trim
			
			' The bar is stepped to 1, 10, 20, 30, 40 and 56 between groups of names, matching its
			' maximum of 56.
			tbProgressBar1.Value = 10
			
			League.Team11Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "12" & "]/TEAMNAME").InnerText.Trim
			League.Team12Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "13" & "]/TEAMNAME").InnerText.Trim
			League.Team13Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "14" & "]/TEAMNAME").InnerText.Trim
			League.Team14Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "15" & "]/TEAMNAME").InnerText.Trim
			League.Team15Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "16" & "]/TEAMNAME").InnerText.Trim
			League.Team16Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "17" & "]/TEAMNAME").InnerText.Trim
			League.Team17Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "18" & "]/TEAMNAME").InnerText.Trim
			League.Team18Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "19" & "]/TEAMNAME").InnerText.Trim
			League.Team19Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "20" & "]/TEAMNAME").InnerText.Trim
			League.Team20Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "21" & "]/TEAMNAME").InnerText.Trim
			
			tbProgressBar1.Value = 20
			
			League.Team21Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "22" & "]/TEAMNAME").InnerText.Trim
			League.Team22Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "23" & "]/TEAMNAME").InnerText.Trim
			League.Team23Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "24" & "]/TEAMNAME").InnerText.Trim
			League.Team24Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "25" & "]/TEAMNAME").InnerText.Trim
			League.Team25Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "26" & "]/TEAMNAME").InnerText.Trim
			League.Team26Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "27" & "]/TEAMNAME").InnerText.Trim
			League.Team27Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "28" & "]/TEAMNAME").InnerText.Trim
			League.Team28Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "29" & "]/TEAMNAME").InnerText.Trim
			League.Team29Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "30" & "]/TEAMNAME").InnerText.Trim
			League.Team30Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "31" & "]/TEAMNAME").InnerText.Trim
			
			tbProgressBar1.Value = 30
			
			League.Team31Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "32" & "]/TEAMNAME").InnerText.Trim
			League.Team32Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "33" & "]/TEAMNAME").InnerText.Trim
			League.Team33Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "34" & "]/TEAMNAME").InnerText.Trim
			League.Team34Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "35" & "]/TEAMNAME").InnerText.Trim
			League.Team35Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "36" & "]/TEAMNAME").InnerText.Trim
			League.Team36Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "37" & "]/TEAMNAME").InnerText.Trim
			League.Team37Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "38" & "]/TEAMNAME").InnerText.Trim
			League.Team38Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "39" & "]/TEAMNAME").InnerText.Trim
			League.Team39Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "40" & "]/TEAMNAME").InnerText.Trim
			League.Team40Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "41" & "]/TEAMNAME").InnerText.Trim
			
			tbProgressBar1.Value = 40
			
			League.Team41Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "42" & "]/TEAMNAME").InnerText.Trim
			League.Team42Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "43" & "]/TEAMNAME").InnerText.Trim
			League.Team43Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "44" & "]/TEAMNAME").InnerText.Trim
			League.Team44Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "45" & "]/TEAMNAME").InnerText.Trim
			League.Team45Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "46" & "]/TEAMNAME").InnerText.Trim
			League.Team46Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "47" & "]/TEAMNAME").InnerText.Trim
			League.Team47Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "48" & "]/TEAMNAME").InnerText.Trim
			League.Team48Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "49" & "]/TEAMNAME").InnerText.Trim
			League.Team49Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "50" & "]/TEAMNAME").InnerText.Trim
			League.Team50Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "51" & "]/TEAMNAME").InnerText.Trim
			League.Team51Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "52" & "]/TEAMNAME").InnerText.Trim
			League.Team52Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "53" & "]/TEAMNAME").InnerText.Trim
			League.Team53Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "54" & "]/TEAMNAME").InnerText.Trim
			League.Team54Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "55" & "]/TEAMNAME").InnerText.Trim
			League.Team55Name = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & "56" & "]/TEAMNAME").InnerText.Trim
			
			tbProgressBar1.Value = 56
			
			' Val turns the element text into a number, so a file saying "2" while league record 3
			' is open takes this branch.
			If Val(XMLFile.SelectSingleNode("/LEAGUEDATA/LEAGUENUMBER").InnerText.Trim) <> LeagueCurrentRecord Then
				MsgBox("This file was made for league " & XMLFile.SelectSingleNode("/LEAGUEDATA/LEAGUENAME").InnerText.Trim & " " & XMLFile.SelectSingleNode("/LEAGUEDATA/LEAGUENUMBER").InnerText.Trim)
				' Re-reading the record discards the team names assigned above, because they were
				' only held in memory.
				FileGet(LeagueNum, League, LeagueCurrentRecord)
				Me.Cursor = Cursors.Default
				Exit Sub
			End If
			
			' The league record is saved only after the league number matches.
			FilePut(LeagueNum, League, LeagueCurrentRecord)
			
			'Release all players
			
			tbProgressBar1.Maximum = PlayerLastRecord
			tbTxt.Text = "Releasing all players"
			
			
			' Every player record is touched here, so the whole player file is rewritten even if
			' the XML names only a few players.
			For G = 1 To PlayerLastRecord
				
				Application.DoEvents()
				
				If G Mod 100 = 0 Then
					tbTxt.Text = tbTxt.Text & "."
				End If
				
				tbProgressBar1.Value = G
				
				' This reads all the records in the Player file and stores all the codes
				' in an array
				
				FileGet(PlayerNum, Player, G)
				
				' The stored code feeds FindPlayer in the roster pass, which maps the XML player
				' codes to the record numbers used in Team.Players.
				StatusArr(G) = Player.CodeNumber.Trim
				
				' Only leagues 1 to 5 have their own status and salary fields; for any other
				' record number the player is written back unchanged.
				Select Case LeagueCurrentRecord
					
					Case 1
						Player.League1Status = "A"
						Player.Salary1 = "0"
					Case 2
						Player.League2Status = "A"
						Player.Salary2 = "0"
					Case 3
						Player.League3Status = "A"
						Player.Salary3 = "0"
					Case 4
						Player.League4Status = "A"
						Player.Salary4 = "0"
					Case 5
						Player.League5Status = "A"
						Player.Salary5 = "0"
				End Select
				
				FilePut(PlayerNum, Player, G)
				
			Next 
			
			tbProgressBar1.Maximum = 56
			tbTxt.Text = "Setting team specs"
			
			' All 56 team records are rewritten, whether or not the XML names the team.
			For D = 1 To 56
				
				Application.DoEvents()
				
				If D Mod 5 = 0 Then
					tbTxt.Text = tbTxt.Text & "."
				End If
				
				Me.Cursor = Cursors.WaitCursor
				tbProgressBar1.Value = D
				
				' A blank TEAMNAME marks an unused team slot, which the Else branch resets to
				' blanks and zeros.
				If Not XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/TEAMNAME").InnerText.Trim = "" Then
					
					FileGet(TeamNum, Team, D)
					
					Team.TeamName = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/TEAMNAME").InnerText.Trim
					Team.TeamInitials = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/TEAMINITIALS").InnerText.Trim
					Team.Helmet = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/HELMET").InnerText.Trim
					' FromHtml parses an HTML colour string and ToWin32 turns it into the integer
					' colour value the team record stores.
					Team.NewKolor = System.Drawing.ColorTranslator.ToWin32(System.Drawing.ColorTranslator.FromHtml(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/KOLOR").InnerText.Trim))
					Team.NewKolor2 = System.Drawing.ColorTranslator.ToWin32(System.Drawing.ColorTranslator.FromHtml(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/KOLOR2").InnerText.Trim))
					Team.Hot = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/HOT").InnerText.Trim
					Team.Cold = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/COLD").InnerText.Trim
					Team.Wind = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/WIND").InnerText.Trim
					Team.Precipitation = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PRECIPITATION").InnerText.Trim
					Team.Turf = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/TURF").InnerText.Trim
					Team.Stadium = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/STADIUM").InnerText.Trim
					Team.Coach = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/COACH").InnerText.Trim
					' For example, INITIALOFFENSE "3" is stored as 2 and INITIALDEFENSE "7" as 1.
					Team.InitialOffense = Val(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/INITIALOFFENSE").InnerText.Trim) - 1
					Team.InitialDefense = Val(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/INITIALDEFENSE").InnerText.Trim) - 6
					
				Else
					
					FileGet(TeamNum, Team, D)
					
					Team.TeamName = " "
					Team.TeamInitials = " "
					Team.Helmet = " "
					Team.NewKolor = 0
					Team.NewKolor2 = 0
					Team.Hot = 0
					Team.Cold = 0
					Team.Wind = 0
					Team.Precipitation = 0
					Team.Turf = 0
					Team.Stadium = " "
					Team.Coach = " "
					Team.InitialOffense = 0
					Team.InitialDefense = 0
					
				End If
				
				' The roster is emptied in both branches so that the next pass can fill it from
				' the first free slot.
				For G = 1 To 100
					Team.Players(G) = 0
				Next 
				
				' Clear players from team here
				
				FilePut(TeamNum, Team, D)
				
			Next 
			
			tbTxt.Text = "Setting team rosters and platoons"
			
			' This pass re-reads each team written by the previous one, so its roster starts with
			' all 100 slots at zero.
			For D = 1 To 56
				
				Application.DoEvents()
				
				Me.Cursor = Cursors.WaitCursor
				tbProgressBar1.Value = D
				
				If D Mod 2 = 0 Then
					tbTxt.Text = tbTxt.Text & "."
				End If
				
				If Not XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/TEAMNAME").InnerText.Trim = "" Then
					
					FileGet(TeamNum, Team, D)
					
					For G = 1 To 100
						
						I = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLAYERS/PLAYERNUMBER[" & G & "]").InnerText.Trim, StatusArr)
						
						' SALARY is kept as text and copied into the player's salary field for the
						' current league.
						Salary1 = XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLAYERS/PLAYERNUMBER[" & G & "]").Attributes.GetNamedItem("SALARY").InnerText.Trim
						
						If I <> 0 And I <= PlayerLastRecord Then
							
							FileGet(PlayerNum, Player, I)
							
							' J stays 1 only while the player is being added; a status other than
							' "A" or a full roster drops the entry.
							J = 0
							
							Select Case LeagueCurrentRecord
								Case 1
									
									' The release pass set every player to "A", and taking one
									' sets "N". A player already placed earlier in this import,
									' through another team, a repeated entry or a card link, is
									' therefore skipped.
									If Trim(Player.League1Status) = "A" Then
										J = 1
										Player.League1Status = "N"
										Player.Salary1 = Salary1
									End If
								Case 2
									
									If Trim(Player.League2Status) = "A" Then
										J = 1
										Player.League2Status = "N"
										Player.Salary2 = Salary1
									End If
								Case 3
									
									If Trim(Player.League3Status) = "A" Then
										J = 1
										Player.League3Status = "N"
										Player.Salary3 = Salary1
									End If
								Case 4
									
									If Trim(Player.League4Status) = "A" Then
										J = 1
										Player.League4Status = "N"
										Player.Salary4 = Salary1
									End If
								Case 5
									
									If Trim(Player.League5Status) = "A" Then
										J = 1
										Player.League5Status = "N"
										Player.Salary5 = Salary1
									End If
							End Select
							
							If J = 1 Then
								
								' The player goes into the first empty slot, and N records the
								' slot after it for a linked card.
								For H = 1 To 100
									
									If Team.Players(H) = 0 Then
										
										Team.Players(H) = I
										N = H + 1
										Exit For
										
									ElseIf Team.Players(H) <> 0 And H = 100 Then 
										MsgBox("Roster for " & Team.TeamName & " is full. Player skipped")
										J = 0
									End If
								Next 
								
							End If
							
							If J = 1 Then
								
								' The player record must be saved before the scan below, because
								' that scan loads other records into the same Player variable.
								FilePut(PlayerNum, Player, I)
								
								
								CodeNumber = Player.CodeNumber
								
								' When CardLink is "Y", the first other record with the same code
								' is placed in slot N, right after this player, and is marked
								' taken in the current league.
								If Trim(Player.CardLink) = "Y" Then
									For F = 1 To PlayerLastRecord
										FileGet(PlayerNum, Player, F)
										If Player.CodeNumber = CodeNumber And F <> I Then
											' Slot N is written without checking it, and the next
											' slot search skips it because it is no longer zero.
											Team.Players(N) = F
											
											'Update new record
											
											Select Case LeagueCurrentRecord
												Case 1
													
													Player.League1Status = "N"
													Player.Salary1 = "0"
													
												Case 2
													
													Player.League2Status = "N"
													Player.Salary2 = "0"
													
												Case 3
													
													Player.League3Status = "N"
													Player.Salary3 = "0"
													
												Case 4
													
													Player.League4Status = "N"
													Player.Salary4 = "0"
													
												Case 5
													
													Player.League5Status = "N"
													Player.Salary5 = "0"
													
											End Select
											
											FilePut(PlayerNum, Player, F)
											' Only the first matching record is linked; the scan
											' stops there.
											Exit For
										End If
									Next 
								End If
								
							End If
						ElseIf I <> 0 Then
						End If
						
					Next 
					
					' Each of the 18 PLATOONS lists 11 player codes. PLATOONS[1] to [5] fill the
					' offensive packages, [6] to [10] the defensive ones, and [11] to [18] the
					' return, kick, field goal and backup lists.
					For G = 1 To 11
						
						' The arrays are zero-based, so PLATOON[1] goes to index 0 and PLATOON[11]
						' to index 10. The FindPlayer result is stored as is, without the range
						' check used for the roster.
						Team.OPackage1(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[1]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.OPackage2(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[2]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.OPackage3(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[3]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.OPackage4(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[4]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.OPackage5(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[5]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.DPackage1(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[6]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.DPackage2(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[7]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.DPackage3(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[8]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.DPackage4(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[9]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.DPackage5(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[10]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.KORetPackage(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[11]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.PTRetPackage(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[12]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.KOPackage(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[13]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.PTPackage(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[14]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.FieldGoal(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[15]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.OBackups(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[16]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.DBackups(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[17]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						Team.SBackups(G - 1) = FindPlayer(XMLFile.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & D & "]/PLATOONS[18]/PLATOON[" & G & "]").InnerText.Trim, StatusArr)
						
					Next 
					
					
					' The team is saved once, after both its roster and its platoons are set.
					FilePut(TeamNum, Team, D)
					
				End If
			Next 'Get rosters
			
			
			tbTxt.Text = "Import completed"
			
			' ShowTeam and ShowPlayers run only after all records are written, so they read the
			' imported data.
			ShowTeam()
			ShowPlayers()
			txt1.Text = PositionStr
			Clipboard.SetText(PositionStr)
			StringToPrint = PositionStr
			
			Me.Cursor = Cursors.Default
			' Resetting the bar to 0 marks the import as finished.
			tbProgressBar1.Value = 0
			
		End If
		
	End Sub
End Class
