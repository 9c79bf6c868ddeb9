Option Strict Off
Option Explicit On
Partial Public Class frmDraft
	Inherits System.Windows.Forms.Form
#Region "Advanced draft"
	
	''' <summary>
	''' Rates all players and drafts one for the current team. It reads the roster to judge needs,
	''' picks a selection code, ranks every record, takes the highest and adds him to the roster.
	''' </summary>
	Private Sub cmdAutoDraft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAutoDraft.Click
		' add players using a rating system.
		Dim i, j, k As Short
		' Counts the filled roster slots among 1 to 100. A roster with fewer than 35 players
		' forces the best-available code further down, whatever the position totals say.
		Dim SignCounter As Short
		' QBCounter and the other weighted counters below each add two terms for every rostered
		' player at their position: an age term, (base age minus age) * 3, and a rating term. Both
		' terms turn negative for an older or weaker player, so a total can shrink or go below 0.
		' The need checks after the roster scan compare these totals with fixed thresholds.
		Dim QBCounter As Short
		Dim RBCounter As Short
		Dim WRCounter As Short
		Dim TECounter As Short
		Dim LBCounter As Short
		' PCounter and KCounter are plain head counts, not weighted scores. Best-available scoring
		' uses them to drop a punter or kicker to 1 once the team already has one.
		Dim PCounter As Short
		Dim KCounter As Short
		Dim TCounter As Short
		' DECounter sums the DT, DE and DL players, and SCounter sums the CB, S and DB players.
		' Each covers a whole position group, while PositionLast4 and PositionBest4 keep the
		' member positions apart.
		Dim DECounter, SCounter As Short
		' Counts players per position. Columns: 0 QB, 1 WR, 2 TE, 3 RB, 4 T, 5 G, 6 C, 7 P, 8 K, 9
		' DE, 10 DT, 11 LB, 12 CB, 13 S.
		Dim PositionLast4(15) As Short
		' Row 1 holds the best score and row 2 the second-best score per position, using the same
		' columns as PositionLast4. Row 1 of column 15 is scratch for the player being looked at.
		Dim PositionBest4(2, 15) As Short
		' Bonus from high ratings. It is worked out for each record before the selection formulas
		' and added into RatingSum after them, together with the draft-round value.
		Dim RatingAdjustment As Short
		' PNOrder holds records 0 to 3000, so PlayerLastRecord must not exceed 3000.
		Dim PNOrder(3000) As Object
		' Holds the selection-formula score for one record. Formulas that multiply by 83.3 or 62.5
		' give fractions, which become whole numbers when stored in this Short.
		Dim RatingSum As Short
		Dim PositionSum As Short
		Dim RecordSearch As Short
		' Working copy of roster slots 1 to 100 used by the sort at the end; index 0 is not used.
		Dim PN_Rating(100) As Object
		' T_BestN becomes the record number of the highest-ranked player and BestRating his
		' ranking. Both start at 0, so only a ranking above 0 can win the pick.
		Dim T_BestN As Short
		Dim BestRating As Short
		Dim TempRating As Short
		' TempNum first holds the message-box answer and is later set to the chosen record number.
		Dim TempNum As Short
		' Selection codes: 1 QB, 2 DT or DL, 3 T or OL, 4 RB, 5 WR, 6 S, 7 TE, 8 P, 9 K, 10 LB, 11
		' best available, 12 C, 13 G, 14 CB or DB, 15 DE. The need checks never produce 8, 9 or 12
		' to 15; those codes come only from the Combo2 choice.
		Dim Position_Selection As Short
		' The age each selection formula counts down from. Every year a player is under this age
		' adds 30, and every year over it takes 30 off.
		Dim UsefulYears As Short
		Dim InjuryExtra As Short
		Dim Draft As Short
		' One comma-separated line per player record is appended here during ranking. The whole
		' text is copied to the clipboard before the pick.
		Dim AutoDraftData As String = " "

		' Each way out of this handler sets the cursor back and enables the button again: the
		' Cancel answer, no player found, a full roster and the normal end.
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		cmdAutoDraft.Enabled = False
		
		Position_Selection = 0
		
		ProgressBar1.Visible = True
		ProgressBar1.Minimum = 0
		' The ranking and pick loops set Value to each record number starting from 1, so the
		' maximum must equal the last record number for those assignments to stay in range.
		ProgressBar1.Maximum = PlayerBritero2006.PlayerLastRecord
		
		' Reads the current team record so its Players array can be scanned. The roster counts and
		' best scores gathered from it drive both the need choice and the balance terms in the
		' ranking loop.
		FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
		'player draft availablity
		'find the most populated position category
		
		txtSearch.Text = "Searching"
		i = 1
		Do 
			' DoEvents keeps the form repainting during the long loops.
			System.Windows.Forms.Application.DoEvents()
			' A slot value of 0 means an empty roster slot; filled slots hold player record
			' numbers. Only slots 1 to 100 are scanned.
			If TeamBritero.Team.Players(i) = 0 Then
			Else
				' Only filled slots count toward the 35-player test.
				SignCounter = SignCounter + 1
				' Loads the rostered player into the shared Player record. The ranking loop later
				' overwrites this record one record at a time.
				FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(i))


				'notify the user what position is needed the most based on draft day position
				Select Case PlayerBritero2006.Player.Position1.Trim
					Case "QB"
						' Example: a 25-year-old QB with RatingC 7, RatingD 6 and RatingE 5 adds
						' (30-25)*3 + 10*(18-15) = 45.
						QBCounter = QBCounter + ( ( 30 - Val(PlayerBritero2006.Player.Age)) * 3  +  10 * (  Math.Abs(Val(PlayerBritero2006.Player.RatingC(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingD(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingE(0))) - 15 )  )
						PositionLast4(0) = PositionLast4(0) + 1
						' Column 15 is reused for each player: the score is computed here and then
						' compared with the stored best and second best for column 0. Example: B
						' 7, C 8, D 7 and E 6 give 7 - 7 + 8 + 7 + 6 = 21.
						PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingB(0) - 7 +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						' A new best pushes the old best down to second place. A score equal to
						' the best only competes for second. Scores of 0 or below are never
						' recorded, since both slots start at 0.
						If PositionBest4(1, 15) > PositionBest4(1, 0) Then
							PositionBest4(2, 0) = PositionBest4(1, 0)
							PositionBest4(1, 0) = PositionBest4(1, 15)
						ElseIf PositionBest4(1, 15) > PositionBest4(2, 0) Then 
							PositionBest4(2, 0) = PositionBest4(1, 15)
						End If
					' DL players add to DECounter only. The inner Select has no DL case, so they
					' are not counted in PositionLast4 or PositionBest4. The same holds for OL and
					' DB below.
					Case "DT", "DE", "DL"
						' Example: a 24-year-old with RatingA 5 and RatingB 4 adds (28-24)*3 +
						' 15*(9-2) = 12 + 105 = 117 to DECounter.
						DECounter = DECounter + ( ( 28 - Val(PlayerBritero2006.Player.Age)) * 3  +  15 * (  Math.Abs(Val(PlayerBritero2006.Player.RatingA(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingB(0))) - 2 )  )
						
						' do the position best players on team
						Select Case  PlayerBritero2006.Player.Position1.Trim
							' The position is tested again so DT and DE each update their own
							' column, 10 and 9.
							Case "DT"
								PositionLast4(10) = PositionLast4(10) + 1
								' DT and DE use the same score, RatingA + RatingB. Example: A 5
								' and B 4 give 9.
								PositionBest4(1, 15) = PlayerBritero2006.Player.RatingA(0) + PlayerBritero2006.Player.RatingB(0)
								If PositionBest4(1, 15) > PositionBest4(1, 10) Then
									PositionBest4(2, 10) = PositionBest4(1, 10)
									PositionBest4(1, 10) = PositionBest4(1, 15)
								ElseIf PositionBest4(1, 15) > PositionBest4(2, 10) Then 
									PositionBest4(2, 10) = PositionBest4(1, 15)
								End If
							Case "DE"
								PositionLast4(9) = PositionLast4(9) + 1
								PositionBest4(1, 15) = PlayerBritero2006.Player.RatingA(0) + PlayerBritero2006.Player.RatingB(0)
								If PositionBest4(1, 15) > PositionBest4(1, 9) Then
									PositionBest4(2, 9) = PositionBest4(1, 9)
									PositionBest4(1, 9) = PositionBest4(1, 15)
								ElseIf PositionBest4(1, 15) > PositionBest4(2, 9) Then 
									PositionBest4(2, 9) = PositionBest4(1, 15)
								End If
						End Select
					Case "T", "G", "C", "OL" 'OL
						' Example: a 25-year-old lineman with all five ratings at 5 adds (28-25)*3
						' + 6*(25-25) = 9. Ratings averaging under 5 make the rating term
						' negative.
						TCounter = TCounter + ( ( 28 - Val(PlayerBritero2006.Player.Age)) * 3  +  6 * (  Math.Abs(Val(PlayerBritero2006.Player.RatingA(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingB(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingC(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingD(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingE(0))) - 25 )  )
						' Only T, G and C have columns (4, 5 and 6); all three use the sum of the
						' five ratings as the best score.
						Select Case PlayerBritero2006.Player.Position1.Trim
							Case "T"
								PositionLast4(4) = PositionLast4(4) + 1
								PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
								If PositionBest4(1, 15) > PositionBest4(1, 4) Then
									PositionBest4(2, 4) = PositionBest4(1, 4)
									PositionBest4(1, 4) = PositionBest4(1, 15)
								ElseIf PositionBest4(1, 15) > PositionBest4(2, 4) Then 
									PositionBest4(2, 4) = PositionBest4(1, 15)
								End If
							Case "G"
								PositionLast4(5) = PositionLast4(5) + 1
								PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
								If PositionBest4(1, 15) > PositionBest4(1, 5) Then
									PositionBest4(2, 5) = PositionBest4(1, 5)
									PositionBest4(1, 5) = PositionBest4(1, 15)
								ElseIf PositionBest4(1, 15) > PositionBest4(2, 5) Then 
									PositionBest4(2, 5) = PositionBest4(1, 15)
								End If
							Case "C"
								PositionLast4(6) = PositionLast4(6) + 1
								PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
								If PositionBest4(1, 15) > PositionBest4(1, 6) Then
									PositionBest4(2, 6) = PositionBest4(1, 6)
									PositionBest4(1, 6) = PositionBest4(1, 15)
								ElseIf PositionBest4(1, 15) > PositionBest4(2, 6) Then 
									PositionBest4(2, 6) = PositionBest4(1, 15)
								End If
						End Select
					Case "CB", "S", "DB" 'DB
						' The 7.5 factor can give halves. Under Option Strict Off, the Double
						' result is rounded to even when stored in the Short counter, and a value
						' outside the Short range throws OverflowException.
						SCounter = SCounter + ( ( 26 - Val(PlayerBritero2006.Player.Age)) * 3  +  7.5 * (  Math.Abs(Val(PlayerBritero2006.Player.RatingA(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingC(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingD(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingE(0))) - 4 )  )
						' do the position best
						Select Case PlayerBritero2006.Player.Position1.Trim
							Case "CB"
								PositionLast4(12) = PositionLast4(12) + 1
								' CB and S share this score, with 2 taken off RatingB, but are
								' tracked in separate columns, 12 and 13.
								PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) - 2 +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
								If PositionBest4(1, 15) > PositionBest4(1, 12) Then
									PositionBest4(2, 12) = PositionBest4(1, 12)
									PositionBest4(1, 12) = PositionBest4(1, 15)
								ElseIf PositionBest4(1, 15) > PositionBest4(2, 12) Then 
									PositionBest4(2, 12) = PositionBest4(1, 15)
								End If
							Case "S"
								PositionLast4(13) = PositionLast4(13) + 1
								PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) - 2 +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
								If PositionBest4(1, 15) > PositionBest4(1, 13) Then
									PositionBest4(2, 13) = PositionBest4(1, 13)
									PositionBest4(1, 13) = PositionBest4(1, 15)
								ElseIf PositionBest4(1, 15) > PositionBest4(2, 13) Then 
									PositionBest4(2, 13) = PositionBest4(1, 15)
								End If
						End Select
					Case "LB" 'LB
						' Example: a 27-year-old LB with A, B, C and D each 3 adds (27-27)*3 +
						' 7.5*(12-4) = 60.
						LBCounter = LBCounter + ( ( 27 - Val(PlayerBritero2006.Player.Age)) * 3  +  7.5 * (  Math.Abs(Val(PlayerBritero2006.Player.RatingA(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingB(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingC(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingD(0))) - 4 )  )
						PositionLast4(11) = PositionLast4(11) + 1
						' Only RatingA, RatingB and RatingC make up the LB best score, although
						' RatingD also counts toward LBCounter above.
						PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0)
						If PositionBest4(1, 15) > PositionBest4(1, 11) Then
							PositionBest4(2, 11) = PositionBest4(1, 11)
							PositionBest4(1, 11) = PositionBest4(1, 15)
						ElseIf PositionBest4(1, 15) > PositionBest4(2, 11) Then 
							PositionBest4(2, 11) = PositionBest4(1, 15)
						End If
					Case "WR"
						' Same form as the QB total but counted from age 27. Example: a
						' 25-year-old with C, D and E each 6 adds 6 + 10*(18-15) = 36.
						WRCounter = WRCounter + ( ( 27 - Val(PlayerBritero2006.Player.Age)) * 3  +  10 * (  Math.Abs(Val(PlayerBritero2006.Player.RatingC(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingD(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingE(0))) - 15 )  )
						PositionLast4(1) = PositionLast4(1) + 1
						PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingB(0) - 7 +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PositionBest4(1, 15) > PositionBest4(1, 1) Then
							PositionBest4(2, 1) = PositionBest4(1, 1)
							PositionBest4(1, 1) = PositionBest4(1, 15)
						ElseIf PositionBest4(1, 15) > PositionBest4(2, 1) Then 
							PositionBest4(2, 1) = PositionBest4(1, 15)
						End If
					Case "TE"
						' Math.Abs turns a negative rating into a positive amount. RatingX is
						' added as it stands, so a negative RatingX lowers this total.
						TECounter = TECounter + ( ( 30 - Val(PlayerBritero2006.Player.Age)) * 3  +  7.5 * (  Val(PlayerBritero2006.Player.RatingX(0)) +  Math.Abs(Val(PlayerBritero2006.Player.RatingC(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingD(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingE(0))) - 20 )  )
						PositionLast4(2) = PositionLast4(2) + 1
						PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PositionBest4(1, 15) > PositionBest4(1, 2) Then
							PositionBest4(2, 2) = PositionBest4(1, 2)
							PositionBest4(1, 2) = PositionBest4(1, 15)
						ElseIf PositionBest4(1, 15) > PositionBest4(2, 2) Then 
							PositionBest4(2, 2) = PositionBest4(1, 15)
						End If
					Case "RB"
						' Example: a 22-year-old RB with A, B, C and D each 5 adds (26-22)*3 +
						' 7.5*(20-20) = 12.
						RBCounter = RBCounter + ( ( 26 - Val(PlayerBritero2006.Player.Age)) * 3  +  7.5 * (  Math.Abs(Val(PlayerBritero2006.Player.RatingA(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingB(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingC(0))) +  Math.Abs(Val(PlayerBritero2006.Player.RatingD(0))) - 20 )  )
						PositionLast4(3) = PositionLast4(3) + 1
						PositionBest4(1, 15) =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0)
						If PositionBest4(1, 15) > PositionBest4(1, 3) Then
							PositionBest4(2, 3) = PositionBest4(1, 3)
							PositionBest4(1, 3) = PositionBest4(1, 15)
						ElseIf PositionBest4(1, 15) > PositionBest4(2, 3) Then 
							PositionBest4(2, 3) = PositionBest4(1, 15)
						End If
					Case "P"
						' Punters and kickers add 1 each to their counters and get no best-score
						' column.
						PCounter = PCounter + 1
						PositionLast4(7) = PositionLast4(7) + 1
					Case "K"
						KCounter = KCounter + 1
						PositionLast4(8) = PositionLast4(8) + 1
				End Select
			End If
			' Slots are scanned in order, and the loop ends once i passes 100.
			i = i + 1
		Loop Until i > 100
		
		'decide what position needs it most
		'find out if need or want is more important
		If QBCounter + DECounter + TCounter + RBCounter + SCounter + WRCounter + PCounter + LBCounter + KCounter < 500 Then Position_Selection = 11
		' The need checks run in a fixed order (QB, DL, OL, RB, WR, LB, DB, TE), and the first one
		' that passes sets the code. Each needs its total below a threshold and fewer than 3
		' players at the position. Example: QBCounter 40 with 2 QBs picks code 1.
		If QBCounter < 60 And Position_Selection = 0 And PositionLast4(0) < 3 Then Position_Selection = 1
		' For a position group, every member position must have fewer than 3 players; here both
		' the DE count and the DT count must be under 3.
		If DECounter < 240 And Position_Selection = 0 And PositionLast4(9) < 3 And PositionLast4(10) < 3 Then Position_Selection = 2
		If TCounter < 300 And Position_Selection = 0 And PositionLast4(4) < 3 And PositionLast4(5) < 3 And PositionLast4(6) < 3 Then Position_Selection = 3
		If RBCounter < 120 And Position_Selection = 0 And PositionLast4(3) < 3 Then Position_Selection = 4
		If WRCounter < 120 And Position_Selection = 0 And PositionLast4(1) < 3 Then Position_Selection = 5
		If LBCounter < 180 And Position_Selection = 0 And PositionLast4(11) < 3 Then Position_Selection = 10
		If SCounter < 240 And Position_Selection = 0 And PositionLast4(12) < 3 And PositionLast4(13) < 3 Then
			Position_Selection = 6
		End If
		If TECounter < 60 And Position_Selection = 0 And PositionLast4(2) < 3 Then
			Position_Selection = 7
		End If
		' No need was found, so every position competes.
		If Position_Selection = 0 Then Position_Selection = 11
		
		'Check to see if there are enough bodies to draft what you need. otherwise draft best available
		If QBCounter + DECounter + TCounter + RBCounter + SCounter + WRCounter + PCounter + LBCounter + KCounter < 2100 Then Position_Selection = 11
		If SignCounter < 35 Then Position_Selection = 11
		
		'use drop down 2 combo box
		'positional manual select
		Select Case Trim(Combo2.Text)
			Case "QB"
				Position_Selection = 1
			Case "DT", "DL"
				Position_Selection = 2
			Case "DE"
				Position_Selection = 15
			Case "T", "OL"
				Position_Selection = 3
			Case "G"
				Position_Selection = 13
			Case "C"
				Position_Selection = 12
			Case "RB"
				Position_Selection = 4
			Case "WR"
				Position_Selection = 5
			Case "S"
				Position_Selection = 6
			Case "CB", "DB"
				Position_Selection = 14
			Case "TE"
				Position_Selection = 7
			Case "P"
				Position_Selection = 8
			Case "K"
				Position_Selection = 9
			Case "LB"
				Position_Selection = 10
		End Select
		
		
		'let user select the position to draft
		If Position_Selection <> 11 Then
			' MsgBoxStyle.OkCancel (1) Or AbortRetryIgnore (2) gives 3, which is YesNoCancel, so
			' the box shows Yes, No and Cancel. Yes switches to best available, No keeps the
			' chosen position, and Cancel leaves without drafting anyone.
			TempNum = MsgBox("Select the best player available? (Selecting NO will draft the best available " & Combo2.Text & ".) ", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "Select Best Player Available?")
			' Cancel resets the progress bar, restores the cursor and the button, and leaves the
			' team and player records as they were.
			If TempNum = MsgBoxResult.Cancel Then
				ProgressBar1.Value = 0
				Me.Cursor = System.Windows.Forms.Cursors.Default
				cmdAutoDraft.Enabled = True
				Exit Sub
			ElseIf TempNum = MsgBoxResult.Yes Then 
				' Yes swaps the position code for best available; No keeps the position code.
				Position_Selection = 11
			End If
		End If
		
		' loop through all players and assign their position ratings
		' go through all players
		For i = 1 To PlayerBritero2006.PlayerLastRecord
			System.Windows.Forms.Application.DoEvents()
			' The progress bar follows the record number being ranked.
			ProgressBar1.Value = i
			' Loads record i into the shared Player record. Everything in this iteration reads
			' from that record.
			FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, i)
			' Cleared for each record so one player's bonus does not carry into the next.
			RatingAdjustment = 0
			' For these positions, every rating of 8 or more adds 10 times (RatingA - 7). Example:
			' RatingA 9 with two ratings at 8 or more adds 40. Other positions use a threshold of
			' 4 and RatingA - 3. This adjustment is added to RatingSum for every selection code.
			If PlayerBritero2006.Player.Position1.Trim = "QB" Or PlayerBritero2006.Player.Position1.Trim = "RB" Or Trim(PlayerBritero2006.Player.Position1) = "T" Or Trim(PlayerBritero2006.Player.Position1) = "G" Or Trim(PlayerBritero2006.Player.Position1) = "C" Or Trim(PlayerBritero2006.Player.Position1) = "OL" Or Trim(PlayerBritero2006.Player.Position1) = "WR" Or Trim(PlayerBritero2006.Player.Position1) = "TE" Then
				If Val(PlayerBritero2006.Player.RatingA(0)) >= 8 Then
					' When RatingA itself is under 8 but another rating reaches 8, the amount
					' added is 10*(RatingA - 7), which is 0 or less. Example: RatingA 6 and
					' RatingB 9 give -10.
					RatingAdjustment = 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
				End If
				If Val(PlayerBritero2006.Player.RatingB(0)) >= 8 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
				End If
				If Val(PlayerBritero2006.Player.RatingC(0)) >= 8 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
				End If
				If Val(PlayerBritero2006.Player.RatingD(0)) >= 8 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
				End If
				If Val(PlayerBritero2006.Player.RatingE(0)) >= 8 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
				End If
			Else
				If Val(PlayerBritero2006.Player.RatingA(0)) >= 4 Or PlayerBritero2006.Player.RatingA(0) = 6 Then
					' The same holds here with base 3. Example: RatingA 2 and RatingB 5 give
					' 10*(2-3) = -10.
					RatingAdjustment = 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
				End If
				If Val(PlayerBritero2006.Player.RatingB(0)) >= 4 Or PlayerBritero2006.Player.RatingB(0) = 6 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
				End If
				If Val(PlayerBritero2006.Player.RatingC(0)) >= 4 Or PlayerBritero2006.Player.RatingC(0) = 6 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
				End If
				If Val(PlayerBritero2006.Player.RatingD(0)) >= 4 Or PlayerBritero2006.Player.RatingD(0) = 6 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
				End If
				If Val(PlayerBritero2006.Player.RatingE(0)) >= 4 Or PlayerBritero2006.Player.RatingE(0) = 6 Then
					RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
				End If
			End If
			' The injury value is added at 5 points per unit in every formula below.
			InjuryExtra = Val(PlayerBritero2006.Player.Injury)
			' Example: round 4 gives 45 - 20 = 25 and round 10 gives -5. Rounds 0 to 3 use the
			' fixed values.
			Select Case Trim(PlayerBritero2006.Player.Draft)
				Case "0"
					Draft = 0
				Case "1"
					Draft = 100
				Case "2"
					Draft = 50
				Case "3"
					Draft = 30
				Case Else
					' Round 9 gives 0 and later rounds give negative values. Draft text that Val
					' reads as 0 gives 45.
					Draft = 45 - Val(PlayerBritero2006.Player.Draft) * 5
			End Select
			' A player whose position does not match the selection code keeps 0, so he ends with
			' only the adjustment and draft terms.
			RatingSum = 0
			' Each case scores only players of its own position. All other players stay at 0
			' before the shared terms are added.
			Select Case Position_Selection
				Case 1
					'QB
					If PlayerBritero2006.Player.Position1.Trim = "QB" Then
						PositionSum = 255
						UsefulYears = 31
						RatingSum = PlayerBritero2006.Player.RatingB(0) - 7 +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						' Each rating of 10 or 11 gets 9 more, so a 10 counts as 19. Example: B 7,
						' C 8, D 7, E 6, age 24, injury 0 gives (21-21)*83.3 + 1000 + 255 + 7*30 +
						' 7 = 1472.
						RatingSum = (RatingSum - 21) * 83.3 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5 + PlayerBritero2006.Player.RatingB(0)
					End If
					
				' Example: A 6, B 5, age 23 and injury 0 give (11-6)*125 + 1000 + 150 + (27-23)*30
				' = 625 + 1150 + 120 = 1895.
				Case 2
					'DL
					If PlayerBritero2006.Player.Position1.Trim = "DT" Or PlayerBritero2006.Player.Position1.Trim = "DL" Then
						PositionSum = 150
						UsefulYears = 27
						RatingSum = PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0)
						RatingSum = (RatingSum - 6) * 125 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				' Scored exactly like DT and DL, but this code is reached only from the DE choice
				' in Combo2.
				Case 15
					'DE
					If PlayerBritero2006.Player.Position1.Trim = "DE" Then
						PositionSum = 150
						UsefulYears = 27
						RatingSum = PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0)
						RatingSum = (RatingSum - 6) * 125 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 3
					'OL
					If RTrim(PlayerBritero2006.Player.Position1) = "T" Or PlayerBritero2006.Player.Position1.Trim = "OL" Then
						' This code takes T and OL. G and C have codes 13 and 12 with the same
						' formula. The position test uses RTrim, so a value with leading spaces
						' does not match.
						PositionSum = 80
						UsefulYears = 29
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingA(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingA(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						' Example: all five ratings at 7 and age 25 give (35-35)*50 + 1000 + 80 +
						' 4*30 = 1200. One rating of 10 instead of 7 adds (3 + 9)*50 = 600.
						RatingSum = (RatingSum - 35) * 50 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 13
					'G
					If RTrim(PlayerBritero2006.Player.Position1) = "G" Then
						PositionSum = 80
						UsefulYears = 29
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingA(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingA(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						RatingSum = (RatingSum - 35) * 50 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 12
					'C
					If RTrim(PlayerBritero2006.Player.Position1) = "C" Then
						PositionSum = 80
						UsefulYears = 29
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingA(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingA(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						RatingSum = (RatingSum - 35) * 50 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 4
					'RB
					If PlayerBritero2006.Player.Position1.Trim = "RB" Then
						PositionSum = 110
						UsefulYears = 26
						' RatingX joins A, B and C in the RB sum, but only A, B and C get the
						' extra 9 for a 10 or 11.
						RatingSum =  PlayerBritero2006.Player.RatingX(0) +  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0)
						If PlayerBritero2006.Player.RatingA(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingA(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						' Example: X 6, A 7, B 7 and C 6 at age 22 give (26-26)*45 + 1000 + 110 +
						' 4*30 = 1230.
						RatingSum = (RatingSum - 26) * 45 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 5
					'WR
					If PlayerBritero2006.Player.Position1.Trim = "WR" Then
						PositionSum = 110
						UsefulYears = 28
						RatingSum =  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						' Example: C, D and E each 7, age 23, injury 0, RatingX 4 and RatingB 8
						' give 0 + 1000 + 110 + 150 + 20 + 10 = 1290.
						RatingSum = (RatingSum - 21) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5 + PlayerBritero2006.Player.RatingX(0) * 5 + (PlayerBritero2006.Player.RatingB(0) - 6) * 5
					End If
					
				Case 6
					'S
					If RTrim(PlayerBritero2006.Player.Position1) = "S" Then
						PositionSum = 70
						UsefulYears = 27
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						' S and CB share this formula, which leaves out RatingB. Example: A 3, C
						' 3, D 3 and E 2 sum to 11, so at age 24 the score is 1000 + 70 + 90 =
						' 1160.
						RatingSum = (RatingSum - 11) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 14
					'CB
					If PlayerBritero2006.Player.Position1.Trim = "CB" Or Trim(PlayerBritero2006.Player.Position1) = "DB" Then
						PositionSum = 70
						UsefulYears = 27
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						RatingSum = (RatingSum - 11) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 7
					'TE
					If PlayerBritero2006.Player.Position1.Trim = "TE" Then
						PositionSum = 125
						UsefulYears = 28
						' Example: X 4 and C, D and E each 7 sum to 25. At age 26 this gives 0 +
						' 1000 + 125 + 60 = 1185.
						RatingSum =  PlayerBritero2006.Player.RatingX(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						RatingSum = (RatingSum - 25) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
				Case 8
					'P
					If RTrim(PlayerBritero2006.Player.Position1) = "P" Then
						' With P or K chosen, each of them scores a flat 1000 before the
						' adjustment and draft terms.
						RatingSum = 1000
					End If
					
				Case 9
					'K
					If RTrim(PlayerBritero2006.Player.Position1) = "K" Then
						RatingSum = 1000
					End If
					
				Case 10
					'LB
					If PlayerBritero2006.Player.Position1.Trim = "LB" Then
						PositionSum = 80
						UsefulYears = 27
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0)
						' Example: four ratings summing to 11 at age 25 give 0 + 1000 + 80 + 60 =
						' 1140.
						RatingSum = (RatingSum - 11) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
				' Best available rates every position with its own formula, so players of all
				' positions compete in one pool. Unlike code 1, the QB sum leaves out RatingB - 7.
				' The WR sum adds RatingX and subtracts 24 instead of 21.
				Case 11
					'neutral for all positions
					RatingAdjustment = 0
					' The adjustment is rebuilt by the same rules used before the Select, so code
					' 11 ends with the same bonus as every other code.
					If PlayerBritero2006.Player.Position1.Trim = "QB" Or PlayerBritero2006.Player.Position1.Trim = "RB" Or Trim(PlayerBritero2006.Player.Position1) = "T" Or Trim(PlayerBritero2006.Player.Position1) = "G" Or Trim(PlayerBritero2006.Player.Position1) = "C" Or Trim(PlayerBritero2006.Player.Position1) = "OL" Or Trim(PlayerBritero2006.Player.Position1) = "WR" Or Trim(PlayerBritero2006.Player.Position1) = "TE" Then
						If Val(PlayerBritero2006.Player.RatingA(0)) >= 8 Then
							RatingAdjustment = 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
						End If
						If Val(PlayerBritero2006.Player.RatingB(0)) >= 8 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
						End If
						If Val(PlayerBritero2006.Player.RatingC(0)) >= 8 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
						End If
						If Val(PlayerBritero2006.Player.RatingD(0)) >= 8 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
						End If
						If Val(PlayerBritero2006.Player.RatingE(0)) >= 8 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 7)
						End If
					Else
						If Val(PlayerBritero2006.Player.RatingA(0)) >= 4 Or PlayerBritero2006.Player.RatingA(0) = 6 Then
							RatingAdjustment = 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
						End If
						If Val(PlayerBritero2006.Player.RatingB(0)) >= 4 Or PlayerBritero2006.Player.RatingB(0) = 6 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
						End If
						If Val(PlayerBritero2006.Player.RatingC(0)) >= 4 Or PlayerBritero2006.Player.RatingC(0) = 6 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
						End If
						If Val(PlayerBritero2006.Player.RatingD(0)) >= 4 Or PlayerBritero2006.Player.RatingD(0) = 6 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
						End If
						If Val(PlayerBritero2006.Player.RatingE(0)) >= 4 Or PlayerBritero2006.Player.RatingE(0) = 6 Then
							RatingAdjustment = RatingAdjustment + 10 * (Val(PlayerBritero2006.Player.RatingA(0)) - 3)
						End If
					End If
					'whether player is QB
					If PlayerBritero2006.Player.Position1.Trim = "QB" Then
						PositionSum = 255
						UsefulYears = 31
						RatingSum = PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						' Example: C 10, D 7, E 6, age 24 and RatingB 7 give a sum of 23 + 9 = 32,
						' so (32-21)*83.3 + 1000 + 255 + 210 + 7 = 2388.3, stored as 2388.
						RatingSum = (RatingSum - 21) * 83.3 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5 + PlayerBritero2006.Player.RatingB(0)
					End If
					
					'whether player is DL
					If PlayerBritero2006.Player.Position1.Trim = "DE" Or PlayerBritero2006.Player.Position1.Trim = "DT" Or PlayerBritero2006.Player.Position1.Trim = "DL" Then
						PositionSum = 150
						UsefulYears = 27
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0)
						RatingSum = (RatingSum - 6) * 125 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
					'whether player is OL
					If RTrim(PlayerBritero2006.Player.Position1) = "C" Or RTrim(PlayerBritero2006.Player.Position1) = "G" Or RTrim(PlayerBritero2006.Player.Position1) = "T" Or PlayerBritero2006.Player.Position1.Trim = "OL" Then
						PositionSum = 80
						UsefulYears = 29
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingA(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingA(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						RatingSum = (RatingSum - 35) * 50 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
					'whether player is RB
					If PlayerBritero2006.Player.Position1.Trim = "RB" Then
						PositionSum = 110
						UsefulYears = 26
						RatingSum =  PlayerBritero2006.Player.RatingX(0) +  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0)
						If PlayerBritero2006.Player.RatingA(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingA(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingB(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						RatingSum = (RatingSum - 26) * 45 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
					'whether player is WR
					If PlayerBritero2006.Player.Position1.Trim = "WR" Then
						PositionSum = 110
						UsefulYears = 28
						RatingSum =  PlayerBritero2006.Player.RatingX(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						' Example: X 3 and C, D and E each 7 sum to 24. At age 23 this gives 0 +
						' 1000 + 110 + 150 = 1260.
						RatingSum = (RatingSum - 24) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
					'whether player is DB
					If PlayerBritero2006.Player.Position1.Trim = "CB" Or PlayerBritero2006.Player.Position1.Trim = "DB" Or RTrim(PlayerBritero2006.Player.Position1) = "S" Then
						PositionSum = 70
						UsefulYears = 27
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						RatingSum = (RatingSum - 11) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
					'whether player is TE
					If PlayerBritero2006.Player.Position1.Trim = "TE" Then
						PositionSum = 125
						UsefulYears = 28
						RatingSum =  PlayerBritero2006.Player.RatingX(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0) +  PlayerBritero2006.Player.RatingE(0)
						If PlayerBritero2006.Player.RatingE(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 10 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingE(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingC(0) = 11 Then RatingSum = RatingSum + 9
						If PlayerBritero2006.Player.RatingD(0) = 11 Then RatingSum = RatingSum + 9
						RatingSum = (RatingSum - 25) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
					
					'whether player is P
					If RTrim(PlayerBritero2006.Player.Position1) = "P" Then
						' A punter or kicker scores 500 only when the team has none, otherwise 1.
						RatingSum = 500
						If PCounter >  0 Then RatingSum = 1
					End If
					
					'whether player is K
					If RTrim(PlayerBritero2006.Player.Position1) = "K" Then
						RatingSum = 500
						If KCounter >  0 Then RatingSum = 1
					End If
					
					'whether player is LB
					If PlayerBritero2006.Player.Position1.Trim = "LB" Then
						PositionSum = 80
						UsefulYears = 27
						RatingSum =  PlayerBritero2006.Player.RatingA(0) +  PlayerBritero2006.Player.RatingB(0) +  PlayerBritero2006.Player.RatingC(0) +  PlayerBritero2006.Player.RatingD(0)
						RatingSum = (RatingSum - 11) * 62.5 + 1000 + PositionSum + (UsefulYears - Val(PlayerBritero2006.Player.Age)) * 30 + InjuryExtra * 5
					End If
			End Select
			' Example: RatingSum 1200, adjustment 20 and a first-round draft value of 100 give
			' 1320.
			RatingSum = RatingSum + RatingAdjustment + Draft
			' For "Rookies Only", a player whose CodeNumber characters 7-8 differ from TeamYear
			' gets RatingSum 0. The cap below then holds his ranking to at most 200.
			If Trim(Combo2.Text) = "Rookies Only" And Not TeamYear = Mid(PlayerBritero2006.Player.CodeNumber, 7, 2) Then
				RatingSum = 0
			End If

			' The ranking starts from PlayerRanker's value for this record. RatingSum, computed
			' above, reaches the ranking only through the cap near the end of this loop; otherwise
			' it is only written to the log.
			PNOrder(i) = PlayerRanker(i)
			' Players whose status for the current league is anything but "A" get 0. The pick loop
			' never takes them, since it needs a ranking above 0. This is done before logging so
			' the log shows the zero.
			Select Case LeagueBritero.LeagueCurrentRecord
				Case 1
					'check to see if player is in the NFL
					If PlayerBritero2006.Player.League1Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 2
					'check to see if player is in the NFL
					If PlayerBritero2006.Player.League2Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 3
					'check to see if player is in the NFL
					If PlayerBritero2006.Player.League3Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 4
					'check to see if player is in the NFL
					If PlayerBritero2006.Player.League4Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 5
					'check to see if player is in the NFL
					If PlayerBritero2006.Player.League5Status <> "A" Then
						PNOrder(I) = 0
					End If
			End Select

			'autodraft record information
			AutoDraftData = AutoDraftData & i.ToString() & "," & PlayerBritero2006.Player.LastName.Trim() & "," & PlayerBritero2006.Player.FirstName.Trim() & "," & PlayerBritero2006.Player.Position1 & "," & PlayerBritero2006.Player.Age & "," & PlayerBritero2006.Player.NFLTeam & "," & PlayerBritero2006.Player.RatingX(0).ToString() & "," & PlayerBritero2006.Player.RatingA(0).ToString() & "," & PlayerBritero2006.Player.RatingB(0).ToString() & "," & PlayerBritero2006.Player.RatingC(0).ToString() & "," & PlayerBritero2006.Player.RatingD(0).ToString() & "," & PlayerBritero2006.Player.RatingE(0).ToString() & "," & PlayerBritero2006.Player.Draft & "," & RatingSum.ToString & "," & PNOrder(i).ToString() & ","

			' balance in the age, upside down.
			If Val(PlayerBritero2006.Player.Age) > 25 Then
				' Example: age 28 takes off (25-28)*50 = 150. Ages of 25 or less leave the ranking
				' unchanged.
				PNOrder(I) += ((25 - Val(PlayerBritero2006.Player.Age)) * 50)
			End If
			'balance in the position best players with those on the team and if not the best on the team.
			Select Case PlayerBritero2006.Player.Position1.Trim()
				' Each step compares the player with his position on the roster read earlier.
				' Fewer players and lower best and second-best scores raise the ranking; a deeper
				' or stronger group lowers it. The running value is logged after each step. DL,
				' OL, DB, P and K have no case here and get no balance.
				Case "QB"
					' Example: a team with 1 QB whose best score is 19 and no second QB gets +300,
					' +200 and +90.
					PNOrder(I) += ((2 - PositionLast4(0)) * 300)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((21 - PositionBest4(1, 0)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((18 - PositionBest4(2, 0)) * 5)
				Case "WR"
					PNOrder(I) += ((3 - PositionLast4(1)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					' For WR, each point of both the best and the second-best score below 23 is
					' worth 50.
					PNOrder(I) += ((23 - PositionBest4(1, 1)) * 50)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((23 - PositionBest4(2, 1)) * 50)
				Case "TE"
					PNOrder(I) += ((2 - PositionLast4(2)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((21 - PositionBest4(1, 2)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((21 - PositionBest4(2, 2)) * 10)
				Case "RB"
					PNOrder(I) += ((2 - PositionLast4(3)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((27 - PositionBest4(1, 3)) * 75)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((27 - PositionBest4(2, 3)) * 10)
				Case "T"
					PNOrder(I) += ((3 - PositionLast4(4)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((35 - PositionBest4(1, 4)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((35 - PositionBest4(2, 4)) * 25)
				Case "G"
					PNOrder(I) += ((3 - PositionLast4(5)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((35 - PositionBest4(1, 5)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((35 - PositionBest4(2, 5)) * 25)
				Case "C"
					PNOrder(I) += ((2 - PositionLast4(6)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((35 - PositionBest4(1, 6)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((35 - PositionBest4(2, 6)) * 5)
				Case "DE"
					PNOrder(I) += ((3 - PositionLast4(9)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					' DE and DT are measured against 6 on the RatingA + RatingB scale. A team with
					' no DE leaves both scores at 0, which adds 150 for each term.
					PNOrder(I) += ((6 - PositionBest4(1, 9)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((6 - PositionBest4(2, 9)) * 25)
				Case "DT"
					PNOrder(I) += ((3 - PositionLast4(10)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((6 - PositionBest4(1, 10)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((6 - PositionBest4(2, 10)) * 25)
				Case "LB"
					' LB is measured against 4 players, one more than most groups.
					PNOrder(I) += ((4 - PositionLast4(11)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((9 - PositionBest4(1, 11)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((9 - PositionBest4(2, 11)) * 25)
				Case "CB"
					PNOrder(I) += ((3 - PositionLast4(12)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((11 - PositionBest4(1, 12)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((11 - PositionBest4(2, 12)) * 25)
				Case "S"
					PNOrder(I) += ((3 - PositionLast4(13)) * 100)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((11 - PositionBest4(1, 13)) * 25)
					AutoDraftData &= PNOrder(i).ToString() & ","
					PNOrder(I) += ((11 - PositionBest4(2, 13)) * 25)
			End Select

			' For positions without a balance case, this logs the same value as the entry before
			' it.
			AutoDraftData &= PNOrder(i).ToString() & ","

			'check to see if player is in the NFL
			Select Case LeagueBritero.LeagueCurrentRecord
				' Checked again because the age and balance terms can make a zeroed ranking
				' nonzero. This sets unavailable players back to 0 before the cap.
				Case 1
					If PlayerBritero2006.Player.League1Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 2
					If PlayerBritero2006.Player.League2Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 3
					If PlayerBritero2006.Player.League3Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 4
					If PlayerBritero2006.Player.League4Status <> "A" Then
						PNOrder(I) = 0
					End If
				Case 5
					If PlayerBritero2006.Player.League5Status <> "A" Then
						PNOrder(I) = 0
					End If
			End Select

			AutoDraftData &= PNOrder(i).ToString() & ","

			' compare the difference between the ranking value and his rating (RatingSum)
			If Math.Abs(PNOrder(I) - RatingSum) > 200 Then
				If PNOrder(I) - RatingSum > 200 Then
					PNOrder(I) = RatingSum + 200
				End If
			End If

			AutoDraftData &= PNOrder(i).ToString() & vbCrLf
		Next I
		
		' Resets the bar before the pick loop starts it again.
		ProgressBar1.Value = 0
		
		' Replaces the clipboard text with the log. Each line gives the record number, names,
		' position, age, team, ratings, draft round, RatingSum and the ranking after each step.
		Clipboard.SetText(AutoDraftData)

		'draft the highest ranking prospect.
		T_BestN = 0
		BestRating = 0
		' Scans every record's final ranking and keeps the highest one.
		For I = 1 To PlayerBritero2006.PlayerLastRecord
			' show the progress bar
			ProgressBar1.Value = I
			System.Windows.Forms.Application.DoEvents()
			' Strict greater-than keeps the lowest record number on ties, and a ranking of 0 or
			' less is never chosen. CShort throws OverflowException for a ranking above 32767.
			If PNOrder(I) > BestRating Then
				T_BestN = I
				BestRating = CShort(PNOrder(I))
			End If
		Next I
		' T_BestN stays 0 when no record ranked above 0.
		If T_BestN = 0 Or T_BestN > 3000 Then
			' Also shown when every record ranks 0 or below, not only when all players are
			' drafted.
			MsgBox("There are no players available.")
			txtSearch.Text = "All players have been drafted."
			txtSearch.SelectAll()
			Me.Cursor = System.Windows.Forms.Cursors.Default
			cmdAutoDraft.Enabled = True
			Exit Sub
		End If
		
		' The shared Player record still holds the last record from the ranking loop, so the
		' chosen record is read again before it is shown, marked and saved.
		FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, T_BestN)
		' Shows the first initial, last name and position of the chosen player.
		txtSearch.Text = "Selects " & Mid(PlayerBritero2006.Player.FirstName, 1, 1) & ". " &  RTrim(PlayerBritero2006.Player.LastName) & ", " & PlayerBritero2006.Player.Position1
		TempNum = T_BestN
		txtSearch.SelectAll()
		
		' Re-read so the free-slot check uses the saved roster.
		FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
		For I = 1 To 100
			If TeamBritero.Team.Players(I) = 0 Then Exit For
		Next I
		If I > 100 Then
			MsgBox("Team has the maximum of 100 players.")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			cmdAutoDraft.Enabled = True
			Exit Sub
		End If
		' Only leagues 1 to 5 have status fields. Any other league number changes no status,
		' although the player is still saved and added to the roster.
		Select Case LeagueBritero.LeagueCurrentRecord
			Case 1
				PlayerBritero2006.Player.League1Status = "N"
			Case 2
				PlayerBritero2006.Player.League2Status = "N"
			Case 3
				PlayerBritero2006.Player.League3Status = "N"
			Case 4
				PlayerBritero2006.Player.League4Status = "N"
			Case 5
				PlayerBritero2006.Player.League5Status = "N"
		End Select
		' The player is marked drafted ("N") in the current league and saved before the roster slot
		' is filled.
		FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, T_BestN)
		' Re-reads the team record so the slot is filled on the saved roster.
		FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
		
		' Slot 101 is reached only when none of slots 1 to 100 is empty.
		For I = 1 To 101
			Select Case I
				Case Is <= 100
					If TeamBritero.Team.Players(I) = 0 Then
						'each team can have only have 100 players.
						TeamBritero.Team.Players(I) = T_BestN
						' Saved at once, so the team file holds the new player even before the
						' sort.
						FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
						RecordSearch = I
						Exit For
					End If
				Case 101
					MsgBox("Team has the maximum of 100 players.")
					Exit For
			End Select
		Next I
		
		' sort the ratings list
		'put the data into the array
		For I = 1 To 100
			' Slots are copied as they are, with empty slots as 0.
			PN_Rating(I) = TeamBritero.Team.Players(I)
		Next I
		
		' This is a Shell sort of the roster by record number, using gaps 50, 25, 12, 6, 3 and 1.
		j = 50
		Do While (j > 0)
			System.Windows.Forms.Application.DoEvents()
			' Insertion sort over elements j apart. The shrinking gap ends with j = 1, a plain
			' insertion sort on a nearly ordered list.
			For I = j + 1 To 100
				TempRating = PN_Rating(I)
				' An empty slot is entered as 10000 so it compares above record numbers below
				' 10000. The markers are turned back into 0 after sorting.
				If TempRating = 0 Then
					TempRating = 10000
				End If
				k = I - j
				' AndAlso tests k > 0 first, so PN_Rating is never read at index 0 or below.
				Do While (k > 0) AndAlso (TempRating < PN_Rating(k))
					PN_Rating(k + j) = PN_Rating(k)
					k = k - j
				Loop
				PN_Rating(k + j) = TempRating
			Next I
			' Integer division gives gaps 50, 25, 12, 6, 3, 1, then 0, which ends the loop.
			j = j \ 2
		Loop
		
		For I = 1 To 100
			If PN_Rating(I) = 10000 Then
				PN_Rating(I) = 0
			End If
			' Writes the sorted record numbers into the team record in memory; the next FilePut
			' saves them.
			TeamBritero.Team.Players(I) = PN_Rating(I)
		Next I
		
		FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
		ShowTeam()
		' Set to the drafted record before ShowPlayers runs.
		StartPlayerList = T_BestN
		ShowPlayers()
		' Re-reads the saved team record after the display refresh, so TeamBritero.Team matches
		' the file.
		FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
		cmdAutoDraft.Enabled = True
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
#End Region
End Class
