' Builds a single game's team-statistics HTML table from the play-by-play XML in xmlStats and
' appends it to the txtStats text box. HTMLTeamStatsX first calls HTMLScoringX. It then makes
' three passes over the PLAYDATA nodes: one finds where each period ends, one tallies per-team
' counts and time used, and one credits the clock left at each period's end. A play's team is
' chosen by comparing its POSSESSION text with lblVisit.Text: matches feed the visitor columns and
' everything else feeds the home columns. Each pass ends at the first node lookup that throws,
' which is how the end of the play list is detected.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmStatsDisplayGame
	Inherits System.Windows.Forms.Form
	'********************************************************************************************************************
	'Purpose: Generate HTML for team stats
	'Inputs: None
	'*******************************************************************************************************************
	Public Sub HTMLTeamStatsX()
		
		' Counters ending in V are filled in the visitor branch and printed in the visitor column;
		' those ending in H are filled and printed for the home team.
		Dim b As Short
		Dim PenaltiesV As Short
		Dim PenaltiesH As Short
		Dim PenaltyYardsV As Short
		Dim PenaltyYardsH As Short
		Dim PassPHV As Short
		Dim PPassHV As Short
		Dim PassPHH As Short
		Dim PPassHH As Short
		Dim FdPPassV As Short
		Dim FdPassPHV As Short
		Dim FdPPassH As Short
		Dim FdPassPHH As Short
		Dim IntThrownV As Short
		Dim ThrowOffV As Short
		Dim IntThrownH As Short
		Dim ThrowOffH As Short
		Dim QComPassV As Short
		Dim QComPassH As Short
		Dim RushHV As Short
		Dim RushYdsHV As Short
		Dim PassHV As Short
		Dim PassCompHV As Short
		Dim PassYdsHV As Short
		Dim SackHV As Short
		Dim SackYdsHV As Short
		Dim RushHH As Short
		Dim RushYdsHH As Short
		Dim PassHH As Short
		Dim PassComHH As Short
		Dim PassYdsHH As Short
		Dim SackHH As Short
		Dim SackYdsHH As Short
		Dim FirstDownsV As Short
		Dim FirstDownsH As Short
		Dim FdRushV As Short
		Dim FdPassV As Short
		Dim FdPPV As Short
		Dim FdPenV As Short
		Dim FdRushH As Short
		Dim FdPassH As Short
		Dim FdPPH As Short
		Dim FdPenH As Short
		Dim TotalOffV As Short
		Dim RushOffV As Short
		Dim PassOffV As Short
		Dim PKOffV As Short
		Dim FGOffV As Short
		Dim TotOffYdsV As Short
		Dim TotalOffH As Short
		Dim RushOffH As Short
		Dim PassOffH As Short
		Dim PKOffH As Short
		Dim FGOffH As Short
		Dim TmPos1 As String
		Dim TmPos2 As String
		' Both totals are in seconds; they are later split by 60 into minutes and seconds for the
		' Time Of Possession row.
		Dim TimeV As Integer
		Dim TimeH As Integer
		Dim html As String
		Dim POSX As Short
		Dim iQuart As Short
		Dim ipd As Short
		Dim icnt As Short
		' Quarts(n) ends up holding the position of the last play of period n; an entry left at 0
		' means no boundary was recorded for that period.
		Dim Quarts(10) As Short
		Dim mins As Short
		Dim secs As Short
		Dim secs2 As String
		Dim mins2 As Short
		Dim secs3 As Short
		Dim secs4 As String
		Dim Potxt As String
		Dim potxt2 As String
		' icnt is the period number the first scan expects next, starting with the first quarter.
		icnt = 1
		ipd = 0
		iQuart = 0
		Dim QTime As Short
		TotOffYdsV = 0
		b = 0
		RushOffH = 0
		RushOffV = 0
		PassOffH = 0
		PassOffV = 0
		PKOffH = 0
		PKOffV = 0
		FGOffH = 0
		FGOffV = 0
		TotalOffH = 0
		TotalOffV = 0
		' The wait cursor stays on until the table is appended, where the default cursor is
		' restored.
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		txtStats.Visible = True
		txtStats2.Visible = False
		
		' Runs before any play is scanned, so the team table built here is appended after it.
		HTMLScoringX()
		
		'Establish Starting And Existing Of Each Of Four Quarters
		POSX = 0
		' Walks plays in order until QUARTER differs from icnt. For example, if plays 1–40 are
		' quarter 1 and play 41 is quarter 2, then at POSX = 41 Quarts(1) becomes 40 and icnt
		' moves to 2.
		Do 
			POSX = POSX + 1
			Try 
				' Only a change away from icnt is detected, and icnt rises by exactly one per
				' change, so periods are assumed to appear in ascending order.
				If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/QUARTER").InnerText.Trim) <> icnt Then
					Quarts(icnt) = POSX - 1
					icnt = icnt + 1
				End If
			Catch Ex As Exception
				' Past the last play, SelectSingleNode returns Nothing and reading InnerText
				' throws. The previous position is therefore the final play, and it closes the
				' current period.
				Quarts(icnt) = POSX - 1
				Exit Do
			End Try
		Loop 
		'Calculate time of possession
		POSX = 0
		
		'Now consolidated time of possession
		Do 
			' DoEvents lets the form repaint and respond while the potentially long scan runs, so
			' the status label is actually shown.
			System.Windows.Forms.Application.DoEvents()
			lblInfo.Text = "Configuring Team Stats..."
			POSX = POSX + 1
			Try 
				
				' Time used on type "K" plays is credited to the team not named in POSSESSION. All
				' other plays credit the possessing team. This happens before the PLAY = 999
				' filter, so those plays still count toward time.
				If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/POSSESSION").InnerText.Trim = lblVisit.Text Then
					If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim = "K" Then
						TimeH = TimeH + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TIMEUSED").InnerText.Trim)
					Else
						TimeV = TimeV + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TIMEUSED").InnerText.Trim)
					End If
				Else
					If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim = "K" Then
						TimeV = TimeV + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TIMEUSED").InnerText.Trim)
					Else
						TimeH = TimeH + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TIMEUSED").InnerText.Trim)
					End If
				End If
				
				
				' Plays whose PLAY value is 999 contribute nothing beyond the time already added
				' above.
				If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 999 Then
					If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/POSSESSION").InnerText.Trim = lblVisit.Text Then
						' A negative penalty result is charged to the team in possession and a
						' positive one to the other team, using the absolute yardage. For example,
						' "-5" on a visitor play gives PenaltiesV + 1 and PenaltyYardsV + 5.
						If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim <> "" Then
							If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim) < 0 Then
								PenaltiesV = PenaltiesV + 1
								PenaltyYardsV = PenaltyYardsV + System.Math.Abs(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim))
							Else
								PenaltiesH = PenaltiesH + 1
								PenaltyYardsH = PenaltyYardsH + System.Math.Abs(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim))
							End If
						End If
						
						' Rush attempts skip PLAY 998/999 and the "2P"/"2N" first-down markers.
						' VB's And evaluates every operand, so a missing child node here still
						' throws and ends the scan.
						If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim <> "" And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 999 And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 998 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2P" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2N" Then
							RushHV = RushHV + 1
							RushYdsHV = RushYdsHV + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim)
						End If
						
						If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 999 And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 998 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2P" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2N" Then
							' PASSRESULT holds either a result code or a yardage. The codes are:
							' "sak" (sack), "inc"/"blk" (attempt only), "int" (attempt plus
							' interception), and empty (no pass on this play). Any other text is
							' treated as a completion.
							TmPos1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim
							Select Case TmPos1
								Case "sak"
									SackHV = SackHV + 1
									' Sack yards are stored as given. The report negates them for
									' Sacked/Yds Lost and adds them as-is to Total Yards. For
									' example, "-7" shows 7 lost and cuts total yards by 7.
									SackYdsHV = SackYdsHV + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/SACKRESULT").InnerText.Trim)
								Case "inc", "blk"
									PassHV = PassHV + 1
									
								Case "int"
									PassHV = PassHV + 1
									IntThrownV = IntThrownV + 1
									
								' An empty result adds nothing, so rushing plays do not become
								' pass attempts.
								Case ""
								Case Else
									PassHV = PassHV + 1
									PassCompHV = PassCompHV + 1
									' Val reads the yardage from the text. For example, "12"
									' counts one attempt, one completion and 12 yards.
									PassYdsHV = PassYdsHV + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim)
							End Select
						End If
						
						' First downs are split by cause. A positive penalty result wins first;
						' otherwise the play type decides between rush and pass.
						TmPos1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim
						Select Case TmPos1
							Case "FD"
								' On an "FD" play, any positive penalty result credits a penalty
								' first down, whatever the play type was.
								If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim) > 0 Then
									FdPenV = FdPenV + 1
									FirstDownsV = FirstDownsV + 1
								Else
									TmPos2 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim
									Select Case TmPos2
										Case "R", "D"
											' A rush first down needs a positive RUNRESULT;
											' non-numeric text gives Val 0 and is not counted.
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim) > 0 Then
												FdRushV = FdRushV + 1
												FirstDownsV = FirstDownsV + 1
											End If
											
										Case "S", "M", "L"
											' Only a positive pass yardage counts. Codes such as
											' "inc" read as 0 through Val, so they never add a
											' pass first down.
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim) > 0 Then
												FdPassV = FdPassV + 1
												FirstDownsV = FirstDownsV + 1
											End If
									End Select
								End If
							' A touchdown also counts as a rush or pass first down unless TURNOVER
							' is "F" or "I". It additionally bumps FdPPV.
							Case "TD"
								If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TURNOVER").InnerText.Trim <> "F" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TURNOVER").InnerText.Trim <> "I" Then
									FdPPV = FdPPV + 1
									TmPos2 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim
									Select Case TmPos2
										Case "R", "D"
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim) > 0 Then
												FdRushV = FdRushV + 1
												FirstDownsV = FirstDownsV + 1
											End If
										Case "S", "M", "L"
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim) > 0 Then
												FdPassV = FdPassV + 1
												FirstDownsV = FirstDownsV + 1
											End If
									End Select
								End If
						End Select
						
						' The match is case-sensitive. "f" adds only to fumbles, while "F" adds to
						' both fumbles and fumbles lost. Plays of type "U" charge the fumble to
						' the other team.
						TmPos1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TURNOVER").InnerText.Trim
						Select Case TmPos1
							Case "f"
								If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim = "U" Then
									ThrowOffH = ThrowOffH + 1
								Else
									ThrowOffV = ThrowOffV + 1
								End If
							Case "F"
								If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim = "U" Then
									ThrowOffH = ThrowOffH + 1
									QComPassH = QComPassH + 1
								Else
									ThrowOffV = ThrowOffV + 1
									QComPassV = QComPassV + 1
								End If
						End Select
						
						' Every third-down play is an attempt; it converts when FIRSTDOWN is "FD"
						' or "TD".
						If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/DOWN").InnerText.Trim) = 3 Then
							PassPHV = PassPHV + 1
							If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "TD" Then
								PPassHV = PPassHV + 1
							End If
						End If
						
						' Fourth-down attempts exclude plays of type "U", "F" and "K". Conversions
						' use the same "FD"/"TD" test as third down.
						If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/DOWN").InnerText.Trim) = 4 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim <> "U" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim <> "F" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim <> "K" Then
							FdPPassV = FdPPassV + 1
							If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "TD" Then
								FdPassPHV = FdPassPHV + 1
							End If
						End If
						
					Else
						' Mirror of the visitor branch with the teams swapped. Here a negative
						' penalty result is charged to the home team, and a positive one to the
						' visitor.
						If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim <> "" Then
							If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim) < 0 Then
								PenaltiesH = PenaltiesH + 1
								PenaltyYardsH = PenaltyYardsH + System.Math.Abs(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim))
							Else
								PenaltiesV = PenaltiesV + 1
								PenaltyYardsV = PenaltyYardsV + System.Math.Abs(VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim))
							End If
						End If
						
						' Same rush filter as the visitor branch, feeding the home rush totals.
						If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim <> "" And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 999 And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 998 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2P" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2N" Then
							RushHH = RushHH + 1
							RushYdsHH = RushYdsHH + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim)
						End If
						
						' Same pass-result classification as the visitor branch, feeding the home
						' passing counters.
						If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 999 And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAY").InnerText.Trim) <> 998 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2P" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim <> "2N" Then
							TmPos1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim
							Select Case TmPos1
								Case "sak"
									SackHH = SackHH + 1
									SackYdsHH = SackYdsHH + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/SACKRESULT").InnerText.Trim)
								Case "inc", "blk"
									PassHH = PassHH + 1
									
								Case "int"
									PassHH = PassHH + 1
									IntThrownH = IntThrownH + 1
									
								Case ""
								Case Else
									PassHH = PassHH + 1
									PassComHH = PassComHH + 1
									PassYdsHH = PassYdsHH + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim)
							End Select
						End If
						
						' Same first-down split as above, credited to the home team.
						TmPos1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim
						Select Case TmPos1
							Case "FD"
								If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PENALTYRESULT").InnerText.Trim) > 0 Then
									FdPenH = FdPenH + 1
									FirstDownsH = FirstDownsH + 1
								Else
									TmPos2 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim
									Select Case TmPos2
										Case "R", "D"
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim) > 0 Then
												FdRushH = FdRushH + 1
												FirstDownsH = FirstDownsH + 1
											End If
											
										Case "S", "M", "L"
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim) > 0 Then
												FdPassH = FdPassH + 1
												FirstDownsH = FirstDownsH + 1
											End If
									End Select
								End If
							Case "TD"
								If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TURNOVER").InnerText.Trim <> "F" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TURNOVER").InnerText.Trim <> "I" Then
									FdPPH = FdPPH + 1
									TmPos2 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim
									Select Case TmPos2
										Case "R", "D"
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/RUNRESULT").InnerText.Trim) > 0 Then
												FdRushH = FdRushH + 1
												FirstDownsH = FirstDownsH + 1
											End If
										Case "S", "M", "L"
											If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PASSRESULT").InnerText.Trim) > 0 Then
												FdPassH = FdPassH + 1
												FirstDownsH = FirstDownsH + 1
											End If
									End Select
								End If
						End Select
						
						' With home in possession, "U" plays charge the fumble to the visitor and
						' all other plays charge it to the home team.
						TmPos1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/TURNOVER").InnerText.Trim
						Select Case TmPos1
							Case "f"
								If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim = "U" Then
									ThrowOffV = ThrowOffV + 1
								Else
									ThrowOffH = ThrowOffH + 1
									
								End If
							Case "F"
								If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim = "U" Then
									ThrowOffV = ThrowOffV + 1
									QComPassV = QComPassV + 1
								Else
									ThrowOffH = ThrowOffH + 1
									QComPassH = QComPassH + 1
								End If
						End Select
						
						' Home third-down attempts and conversions, using the same rule as the
						' visitor.
						If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/DOWN").InnerText.Trim) = 3 Then
							PassPHH = PassPHH + 1
							If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "TD" Then
								PPassHH = PPassHH + 1
							End If
						End If
						
						' Home fourth-down attempts and conversions, with the same play-type
						' exclusions.
						If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/DOWN").InnerText.Trim) = 4 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim <> "U" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim <> "F" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/PLAYTYPE").InnerText.Trim <> "K" Then
							FdPPassH = FdPPassH + 1
							If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "FD" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & POSX & "]/FIRSTDOWN").InnerText.Trim = "TD" Then
								FdPassPHH = FdPassPHH + 1
							End If
						End If
					End If
				End If
				
			Catch
				' A failed lookup ends the whole scan, so a play missing any child element read
				' above also stops tallying for all later plays.
				Exit Do
			End Try
		Loop 
		
		
		
		' Credits the clock still showing on each period's final play to the team that had that
		' play. The single Try means a failed lookup abandons every remaining period.
		Try
			For POSX = 1 To 10
				' From the fifth period on, stops when the next boundary is 0. With exactly four
				' quarters recorded, POSX = 5 sees Quarts(6) = 0 and exits after quarter 4.
				If POSX > 4 And POSX < 10 And Quarts(POSX + 1) = 0 Then Exit For
				' Unlike the earlier scan, this comparison trims the label text.
				If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/POSSESSION").InnerText.Trim = lblVisit.Text.Trim Then
					
					QTime = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim)
					' Remaining time of 900 or 0 is skipped. For example, a home team's last
					' quarter-2 play with 12 remaining adds 12 seconds to TimeH.
					If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim) <> 900 And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim) <> 0 Then TimeV = TimeV + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim)
					
				Else
					QTime = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim)
					If VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim) <> 900 And VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim) <> 0 Then TimeH = TimeH + VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Quarts(POSX) & "]/TIMEREMAINING").InnerText.Trim)
				End If
			Next 
		Catch Ex As Exception
		End Try
		' Above 18000 seconds, both teams are shown as exactly 1800 seconds, which formats as
		' 30:00.
		If TimeV > 18000 Then
			TimeV = 1800
			TimeH = 1800
		End If
		
		
		'Next portion of HTML
		html = html & "<table cellpadding='3' border='1' width='50%'>" & vbNewLine
		' Header row uses VisitTeamS and HomeTeamS; the later rows keep the same visitor-then-home
		' column order.
		html = html & "<tr><th>&nbsp;</th>" & "<th>" & VisitTeamS & "</th>" & "<th>" & HomeTeamS & "</th></tr>" & vbNewLine
		html = html & "<tr><td>First Downs</td><td>" & VB.Str(FirstDownsV) & "</td><td>" & VB.Str(FirstDownsH) & "</td></tr>" & vbNewLine
		' Str puts a leading space before non-negative numbers. The first number of each cell
		' keeps it, and LTrim strips it from the values after each slash.
		html = html & "<tr><td>Run/Pass/Penalty</td><td>" & VB.Str(FdRushV) & "/" & LTrim(VB.Str(FdPassV)) & "/" & LTrim(VB.Str(FdPenV)) & "</td><td>" & VB.Str(FdRushH) & "/" & LTrim(VB.Str(FdPassH)) & "/" & LTrim(VB.Str(FdPenH)) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Third Down Conversions</td><td>" & VB.Str(PPassHV) & "/" & LTrim(VB.Str(PassPHV)) & "</td><td>" & VB.Str(PPassHH) & "/" & LTrim(VB.Str(PassPHH)) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Fourth Down Conversions</td><td>" & VB.Str(FdPassPHV) & "/" & LTrim(VB.Str(FdPPassV)) & "</td><td>" & VB.Str(FdPassPHH) & "/" & LTrim(VB.Str(FdPPassH)) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Rush Attempts/Yards</td><td>" & VB.Str(RushHV) & "/" & LTrim(VB.Str(RushYdsHV)) & "</td><td>" & VB.Str(RushHH) & "/" & LTrim(VB.Str(RushYdsHH)) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Rush Average</td><td>"
		If RushHV <> 0 Then
			' "#.0" rounds to one decimal and drops a leading zero. For example, 87 yards on 20
			' rushes gives "4.4", and 0.5 gives ".5". A team with no attempts shows "-.-" instead
			' of dividing by zero.
			html = html & VB.Format(RushYdsHV / RushHV, "#.0") & "</td><td>"
		Else
			html = html & "-.-</td><td>"
		End If
		If RushHH <> 0 Then
			html = html & VB.Format(RushYdsHH / RushHH, "#.0") & "</td></tr>" & vbNewLine
		Else
			html = html & "-.-</td></tr>" & vbNewLine
		End If
		
		html = html & "<tr><td>Pass Attempts/Completed/Yards</td><td>" & VB.Str(PassHV) & "/" & LTrim(VB.Str(PassCompHV)) & "/" & LTrim(VB.Str(PassYdsHV)) & "</td><td>" & VB.Str(PassHH) & "/" & LTrim(VB.Str(PassComHH)) & "/" & LTrim(VB.Str(PassYdsHH)) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Completion Pct.</td><td>"
		If PassHV <> 0 Then
			' The / operator yields a Double, so 12 completions of 20 attempts formats as "60.0"
			' rather than being truncated.
			html = html & VB.Format(((PassCompHV * 100) / PassHV), "#.0") & "</td><td>"
		Else
			html = html & " -.-</td><td>"
		End If
		
		If PassHH <> 0 Then
			html = html & VB.Format((PassComHH * 100 / PassHH), "#.0") & "</td></tr>" & vbNewLine
		Else
			html = html & "-.-</td></tr>" & vbNewLine
		End If
		html = html & "<tr><td>Average/Attempt</td><td>"
		If PassHV <> 0 Then
			html = html & VB.Format(PassYdsHV / PassHV, "#.0") & "</td><td>"
		Else
			html = html & "-.-</td><td>"
		End If
		If PassHH <> 0 Then
			html = html & VB.Format(PassYdsHH / PassHH, "#.0") & "</td></tr>" & vbNewLine
		Else
			html = html & "-.-</td></tr>" & vbNewLine
		End If
		
		' Sack yards are negated for display, so stored negative values appear as positive yards
		' lost.
		html = html & "<tr><td>Sacked/Yds Lost</td><td>" & VB.Str(SackHV) & "/" & LTrim(VB.Str(-SackYdsHV)) & "</td><td>" & VB.Str(SackHH) & "/" & LTrim(VB.Str(-SackYdsHH)) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Intercepted</td><td>" & VB.Str(IntThrownV) & "</td><td>" & VB.Str(IntThrownH) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Fumbles/Lost</td><td>" & VB.Str(ThrowOffV) & "/" & LTrim(VB.Str(QComPassV)) & "</td><td>" & VB.Str(ThrowOffH) & "/" & LTrim(VB.Str(QComPassH)) & "</td></tr>" & vbNewLine
		' Total plays are rush attempts plus pass attempts plus sacks.
		html = html & "<tr><td>Total Plays</td><td>" & VB.Str(RushHV + PassHV + SackHV) & "</td><td>" & VB.Str(RushHH + PassHH + SackHH) & "</td></tr>" & vbNewLine
		' Total yards add passing, rushing and sack yards, so negative sack yards reduce the
		' total.
		html = html & "<tr><td>Total Yards</td><td>" & VB.Str(PassYdsHV + RushYdsHV + SackYdsHV) & "</td><td>" & VB.Str(PassYdsHH + RushYdsHH + SackYdsHH) & "</td></tr>" & vbNewLine
		html = html & "<tr><td>Penalties/Yards</td><td>" & VB.Str(PenaltiesV) & "/" & LTrim(VB.Str(PenaltyYardsV)) & "</td><td>" & VB.Str(PenaltiesH) & "/" & LTrim(VB.Str(PenaltyYardsH)) & "</td></tr>" & vbNewLine
		
		' Splits seconds into minutes and seconds with zero-padded seconds. For example, TimeV =
		' 1805 gives mins 30 and secs 5, which prints as " 30:05" with Str's leading space.
		mins = VB.Int(TimeV / 60)
		secs = TimeV Mod 60
		Select Case secs
			Case Is >= 10
				secs2 = LTrim(VB.Str(secs))
			Case Else
				secs2 = "0" & LTrim(VB.Str(secs))
		End Select
		Potxt = VB.Str(mins) & ":" & secs2
		' A zero remainder yields ":00", matching what the padding branch above produces.
		If secs = 0 Then Potxt = VB.Str(mins) & ":00"
		mins2 = VB.Int(TimeH / 60)
		secs3 = TimeH Mod 60
		Select Case secs3
			Case Is >= 10
				secs4 = LTrim(VB.Str(secs3))
			Case Else
				secs4 = "0" & LTrim(VB.Str(secs3))
		End Select
		potxt2 = VB.Str(mins2) & ":" & secs4
		If secs3 = 0 Then potxt2 = VB.Str(mins2) & ":00"
		html = html & "<tr><td>Time Of Possession</td><td>" & Potxt & "</td><td>" & potxt2 & "</td></tr>" & vbNewLine
		html = html & "</table><p>" & vbNewLine
		RushOffH = 0
		PassOffH = 0
		PKOffH = 0
		FGOffH = 0
		TotalOffH = 0
		RushOffV = 0
		PassOffV = 0
		PKOffV = 0
		FGOffV = 0
		TotalOffV = 0
		' Appends rather than replaces, so the table follows whatever txtStats already holds after
		' the HTMLScoringX call.
		txtStats.Text = txtStats.Text & html
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
End Class
