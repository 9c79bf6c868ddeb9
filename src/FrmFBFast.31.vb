' Settles the game clock after a play, handles the end of quarters, halves and the game (including
' overtime, according to the options stored in xmlStats), then records the play's statistics. The
' single routine runs in a fixed order. It works out the seconds used and runs the two-minute
' checks, then calls PBKeeper, then reduces and displays the clock. Next it decides any period
' change, fills the Stats fields for the play type, and appends one PLAYDATA element to xmlStats.
' Last, it clears per-play fields and sets up halftime or overtime. All state is shared through
' GlobalBritero, Stats, xmlStats, form labels and form-level fields rather than passed as
' arguments.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml

Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Called once per completed play; it both mutates shared game state (clock, quarter, wind,
	''' timeouts, end-of-game markers) and writes a stats record, so calling it twice for one play
	''' would run the clock twice and log a duplicate record.
	''' </summary>
	Sub StatsKeeper2()
		
		' Set while deciding a period change; True means a tied score at that point goes to
		' overtime rather than ending the game. Integer assignments of 1 and 0 below convert to
		' True and False under Option Strict Off.
		Dim OTEnds As Boolean
		Dim TimeRun As Integer
        Dim NewSec As Integer
		' Carries the period change decided in the middle of the routine ("Halftime" or
		' "Overtime") to the final Select, which runs only after the play record has been written.
		Dim ChogPlay As String
		Dim NewTime As String
		Dim Counter As Integer
		
		' Holds the quarter as it was on entry, before any end-of-quarter increment, so the logged
		' QUARTER value is the quarter the play was run in.
		Dim OldOldYardLine As Short
		' Seconds between the previously logged clock and the current one, written to the TIMEUSED
		' element.
		Dim TimeUsedLastPlay As Short
		
		' Default means no period setup runs at the end unless a later branch changes it.
		ChogPlay = "None"
		
		' Captured before anything below can advance GlobalBritero.Quarter; it is copied to qn and
		' written as the play's QUARTER.
		OldOldYardLine = GlobalBritero.Quarter
		
		' Out-of-bounds plays keep huddle time only while the clock is above the per-quarter
		' threshold from the game options; at or below it, huddle time is removed entirely,
		' otherwise it is capped at 1.
		If OutOfBounds Then
			
			Select Case GlobalBritero.Quarter
				
				' XPath positions are 1-based, so Q[1] through Q[3] match the first three quarters
				' directly.
				Case 1, 2, 3
					If GlobalBritero.TimeRemaining <= Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/STOPCLOCKOB/Q[" & GlobalBritero.Quarter & "]").InnerText.Trim) Then
						GlobalBritero.TimeUsedHuddle = 0
					Else
						If GlobalBritero.TimeUsedHuddle >= 1 Then GlobalBritero.TimeUsedHuddle = 1
					End If
					
				' Quarter 4 and any overtime quarter all use the fourth threshold.
				Case Else
					If GlobalBritero.TimeRemaining <= Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/STOPCLOCKOB/Q[4]").InnerText.Trim) Then
						GlobalBritero.TimeUsedHuddle = 0
					Else
						If GlobalBritero.TimeUsedHuddle >= 1 Then GlobalBritero.TimeUsedHuddle = 1
					End If
			End Select
		End If
		
		' Reset every call so a play with TimeUsed = 0 leaves the clock untouched.
		GlobalBritero.TimeUsedTotal = 0
		
		' Touchdown states 2 and 4 use no game time at all.
		If (GlobalBritero.Touchdown = 2) Or (GlobalBritero.Touchdown = 4) Then GlobalBritero.TimeUsed = 0
		
        ' A penalty on the play removes huddle time.
        If GlobalBritero.PenaltyOnPlay = "Yes" Then GlobalBritero.TimeUsedHuddle = 0
		
        ' Any nonzero TimeUsed counts. Each unit is worth 7 seconds, plus a random adjustment
        ' TimeRun.
        If GlobalBritero.TimeUsed Then
            ' VB Int floors toward negative infinity. With an adjuster of 0, the inner Int is 1 to
            ' 3, so TimeRun ranges from Int(0 - 3.5) = -4 up to Int(4.99 - 1.5) = 3. For example,
            ' two Rnd values of 0.5 give Int(2.5 - (Int(2.5) + 0.5)) = Int(0) = 0, so TimeUsed 2
            ' yields 14 seconds. A larger TimePerPlayAdjuster lowers the subtracted term and so
            ' lengthens plays.
            TimeRun = Int((5 * Rnd(1)) - (Int((Rnd(1) * 3) + 1 - (GameOption.TimePerPlayAdjuster / 10)) + 0.5))
            GlobalBritero.TimeUsedTotal = (GlobalBritero.TimeUsed * 7) + TimeRun
            ' A negative TimeRun can pull small totals below 1; every timed play uses at least one
            ' second.
            If GlobalBritero.TimeUsedTotal < 1 Then GlobalBritero.TimeUsedTotal = 1
        End If
		
		' Play record 319 under the HurryUp speed setting replaces the computed time with 5, 6 or
		' 7 seconds and no huddle time.
		If (PlayBritero.PlayCurrentRecord = 319) And (lblSpeedSetting.Text = "HurryUp") Then
			GlobalBritero.TimeUsedTotal = Int((Rnd(1) * 3) + 5)
			GlobalBritero.TimeUsedHuddle = 0
		End If
		
		' Clamp so the clock stops at exactly 0:00 instead of going negative.
		If (GlobalBritero.TimeRemaining - GlobalBritero.TimeUsedTotal) < 0 Then GlobalBritero.TimeUsedTotal = GlobalBritero.TimeRemaining

        ' The leading Not makes this true only in quarters 2 and 4. With more than 140 seconds
        ' left and the play crossing 2:00, the play is cut short to land exactly on 2:00. For
        ' example, 150 left with 40 used becomes 30 used.
        If Not (GlobalBritero.Quarter <> 2 And GlobalBritero.Quarter <> 4) And GlobalBritero.TimeRemaining > 140 And GlobalBritero.TimeRemaining - GlobalBritero.TimeUsedTotal <= 120 And xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TWOMIN").InnerText.Trim = "Y" Then
            GlobalBritero.TimeUsedTotal = Val(GlobalBritero.TimeRemaining - 120)
            GlobalBritero.TimeUsedHuddle = 0
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & vbCrLf & "Two Minute Warning."
        ElseIf (GlobalBritero.Quarter = 2 Or GlobalBritero.Quarter = 4) And GlobalBritero.TimeRemaining > 120 And GlobalBritero.TimeRemaining - GlobalBritero.TimeUsedTotal <= 120 And xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TWOMIN").InnerText.Trim = "Y" Then
            GlobalBritero.TimeUsedTotal = GlobalBritero.TimeRemaining - 120 + Int(Rnd * 5)
            GlobalBritero.TimeUsedHuddle = 0
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & vbCrLf & "Two Minute Warning."
        End If

		' Runs after the seconds used are final but before they are subtracted from the clock.
		Call PBKeeper()
		
		' The clock is reduced only here, after all the adjustments above.
		Stats.STPlayType = GlobalBritero.PlayType
		GlobalBritero.TimeRemaining = GlobalBritero.TimeRemaining - GlobalBritero.TimeUsedTotal
		' 8/8/2014 - make time remaining right justified
		NewSec = GlobalBritero.TimeRemaining Mod 60
		If NewSec >= 10 Then
			NewTime = LTrim(Str(NewSec))
		Else
			NewTime = "0" & LTrim(Str(NewSec))
		End If
		lblTime.Text = Str(Int(GlobalBritero.TimeRemaining / 60)) & ":" & NewTime
        If NewSec = 0 Then
            lblTime.Text = Str(Int(GlobalBritero.TimeRemaining / 60)) & ":" & "00"
        End If
		' The clock turns yellow inside the last two minutes of the second quarter, the fourth
		' quarter and any overtime quarter, and is white otherwise.
		If ((GlobalBritero.Quarter = 2) Or (GlobalBritero.Quarter = 4) Or (GlobalBritero.Quarter >= 5)) And GlobalBritero.TimeRemaining <= 120 Then
			lblTime.ForeColor = System.Drawing.Color.Yellow
		ElseIf (GlobalBritero.Quarter >= 4) And (GlobalBritero.TimeRemaining <= 120) Then 
			lblTime.ForeColor = System.Drawing.Color.Red
		Else
			lblTime.ForeColor = System.Drawing.Color.White
		End If
		
		' ..END OF HALVES & END OF GAME

        If GlobalBritero.Touchdown <> 1 And GlobalBritero.Touchdown <> 2 And GlobalBritero.Touchdown <> 4 Then
            ' An expired clock advances the quarter. The wind strength drifts by -1, 0 or +1
            ' (floored at 0), and a home wind direction flips between WITH and AGAINST; NONE stays
            ' NONE.
            If GlobalBritero.TimeRemaining <= 0 Then

                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "End of Quarter " & GlobalBritero.Quarter.ToString & ". "
                PBKeeper()
                GlobalBritero.Quarter = GlobalBritero.Quarter + 1
                WindFactor = WindFactor + Int((Rnd(1) * 3) - 1)
                If WindFactor < 0 Then WindFactor = 0

                Select Case HomeTeamWind
                    Case "NONE"
                    Case "WITH"
                        HomeTeamWind = "AGAINST"
                    Case "AGAINST" : HomeTeamWind = "WITH"
                End Select
                ' Every new quarter, including overtime, starts with the TIMEQUARTER option and no
                ' carried-over time.
                GlobalBritero.TimeRemaining = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
                GlobalBritero.TimeUsed = 0
                GlobalBritero.TimeUsedHuddle = 0

                ' Entering quarter 3 is the end of the half. A defensive penalty (nonzero yards
                ' charged to the side not on offense) undoes the change and leaves one second in
                ' quarter 2; otherwise ChogPlay triggers the halftime setup at the end.
                If GlobalBritero.Quarter = 3 Then
                    If GlobalBritero.PenaltyYards <> 0 And GlobalBritero.PenltyOn <> GlobalBritero.OffensiveTeam Then
                        GlobalBritero.Quarter = 2
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "Wait a minute...1 second is put back on the clock, as a half cannot end on a defensive penalty."
                        GlobalBritero.TimeRemaining = 1
                    Else
                        ChogPlay = "Halftime"
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "Halftime."
                    End If
                End If

                ' Past the fourth quarter, the same defensive-penalty rule can roll back to
                ' quarter 4 with one second. Otherwise the OTRULES option decides whether a tie
                ' continues.
                If GlobalBritero.Quarter > 4 Then
                    If GlobalBritero.PenaltyYards <> 0 And GlobalBritero.PenltyOn <> GlobalBritero.OffensiveTeam Then
                        ' ------------------------------ END OF GAME -------------------------------------
                        GlobalBritero.Quarter = 4
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "Wait a minute...1 second is placed back on the clock, as a half cannot end on a defensive penalty." & vbCrLf
                        ' 3/18/2015 add penalty checking code
                        GlobalBritero.TimeRemaining = 1

                    Else
                        ' "ONE" and "2013" allow a tie to continue only into quarter 5, so a later
                        ' overtime period ends the game. "CONTINUOUS" and "2013CONTINUOUS" always
                        ' allow it. An unrecognised value leaves OTEnds False, which ends the game
                        ' below.
                        Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/OTRULES").InnerText.Trim
                            Case "ONE" : If GlobalBritero.Quarter = 5 Then OTEnds = 1 Else OTEnds = 0
                            Case "NONE"
                                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "That's the end of the game."
                                GlobalBritero.CommandButtonSituation = 999
                                GlobalBritero.EndOfGameMarker = "Yes"
                                lblTime.Text = "0:00"
                                OTEnds = False
                            Case "CONTINUOUS" : OTEnds = 1
                            Case "2013"
                                OTEnds = 1
                                If GlobalBritero.Quarter = 5 Then OTEnds = 1 : GlobalBritero.OT2013(0) = True
                                If GlobalBritero.Quarter <> 5 Then OTEnds = 0 : GlobalBritero.OT2013(0) = False
                            Case "2013CONTINUOUS" : OTEnds = 1 : GlobalBritero.OT2013(0) = True : GlobalBritero.OT2013(1) = True : GlobalBritero.OT2013(2) = False
                        End Select

                        ' The scores are compared as label text, so equal strings mean a tie. A
                        ' tie with OTEnds set schedules overtime; anything else marks the end of
                        ' the game with CommandButtonSituation 999.
                        If (lblVTotalScore.Text = lblHTotalScore.Text) And OTEnds Then ChogPlay = "Overtime" Else GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & " That's the end of the game." : GlobalBritero.CommandButtonSituation = 999 : GlobalBritero.EndOfGameMarker = "Yes"
                    End If
                End If
            End If
        End If

        ' And binds tighter than Or, so this is: past the fourth quarter, and either the scores
        ' differ or Touchdown is neither 0 nor 5. The game ends here unless OT2013 flags 0, 2 and
        ' 3 are all set.
        If GlobalBritero.Quarter > 4 And (lblHTotalScore.Text <> lblVTotalScore.Text Or GlobalBritero.Touchdown <> 0 And GlobalBritero.Touchdown <> 5) Then
            If GlobalBritero.OT2013(0) And GlobalBritero.OT2013(2) And GlobalBritero.OT2013(3) Then OTEnds = True Else GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & " That's the end of the game." : GlobalBritero.CommandButtonSituation = 999 : GlobalBritero.EndOfGameMarker = "Yes"

        ElseIf Not PenaltyEnforcedKO = 0 And GlobalBritero.Touchdown = 5 Then
            GlobalBritero.Touchdown = 1
        ElseIf GlobalBritero.Quarter = 4 And (lblHTotalScore.Text = lblVTotalScore.Text And GlobalBritero.TimeRemaining <= 0) Then

            GlobalBritero.Quarter = GlobalBritero.Quarter + 1
            Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/OTRULES").InnerText.Trim
                Case "ONE" : If GlobalBritero.Quarter = 5 Then OTEnds = True Else OTEnds = 0
                Case "NONE"
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "That's the end of the game."
                    GlobalBritero.CommandButtonSituation = 999
                    GlobalBritero.EndOfGameMarker = "Yes"
                    lblTime.Text = "0:00"
                    OTEnds = False
                Case "CONTINUOUS" : OTEnds = True
                Case "2013"
                    OTEnds = True
                    If GlobalBritero.Quarter = 5 Then OTEnds = True : GlobalBritero.OT2013(0) = True
                    If GlobalBritero.Quarter <> 5 Then OTEnds = False : GlobalBritero.OT2013(0) = False
                Case "2013CONTINUOUS" : OTEnds = True : GlobalBritero.OT2013(0) = True : GlobalBritero.OT2013(1) = True : GlobalBritero.OT2013(2) = False
            End Select
            If (lblVTotalScore.Text = lblHTotalScore.Text) And OTEnds Then ChogPlay = "Overtime"
        End If

        ' The logged time is taken after any reset above, so a play that ends a quarter records
        ' the new quarter's starting clock.
        Stats.STTime = lblTime.Text.Trim
        ' Only the listed result codes are kept; any other value is blanked to a single space
        ' before logging.
        Select Case Stats.STFirstDownTouchDown
            Case "TD", "FG", "FD", "2P", "2N", "XP", "SF", "XG", "XN", "NG"
            Case Else : Stats.STFirstDownTouchDown = " "
        End Select

        ' Each play type fills the Stats fields that apply to it and sets the rest to a single
        ' space, so a record never carries a value left over from an earlier play of another type.
        ' Play types not listed leave all fields as they were.
        Select Case GlobalBritero.PlayType.Trim
            Case "R", "D"  '----------------------------------------- RUNNING PLAY & RUN DEFENSE ------------------------------------------------------------------
                Stats.STBallCarrier = Str(GlobalBritero.OffenseNumber(GlobalBritero.Carrier))
                Stats.STRunResult = GlobalBritero.RushYards
                Stats.STReceiver = " "
                Stats.STPunter = " "
                Stats.STKicker = " "
                Stats.STPasser = " "
                Stats.STKOReturner = " "
                Stats.STKOReturnResult = " "
                Stats.STPTReturner = " "
                Stats.STPTReturnResult = " "
                Stats.STPassResult = " "
                Stats.STSackResult = " "
                ' Only the fumble codes "F" and "f" keep a returner and return yards; any other
                ' turnover code is blanked on running plays.
                Select Case Stats.STTurnoverResult.Trim
                    Case "F"
                        Stats.STReturner = GlobalBritero.Returner
                        Stats.STReturnResult = GlobalBritero.ReturnYards
                    Case "f"
                        Stats.STReturner = GlobalBritero.Returner
                        Stats.STReturnResult = GlobalBritero.ReturnYards
                    Case Else
                        Stats.STTurnoverResult = " "
                        Stats.STReturner = " "
                        Stats.STReturnResult = " "
                End Select
                ' 2/22/2015 make sure CurrentPenaltyYards and PenaltyEnforcedKO are keyed off of correctly renamed PenaltyYards & TempPenaltyYards
                If GlobalBritero.PenaltyYards Then
                    Stats.STPenaltyResult = GlobalBritero.PenaltyYards
                ElseIf Stats.STFirstDownTouchDown.Trim = "TD" And PenaltyEnforcedKO Then
                    Stats.STPenaltyResult = PenaltyEnforcedKO
                Else
                    Stats.STPenaltyResult = " "
                End If
                Stats.STFGResult = " "
                Stats.STPuntResult = " "
                Stats.STMatchupOffense = Str(GlobalBritero.OffenseNumber(GlobalBritero.OffPlayer))
                ' DefPlayer 11 means no defender. Values below 11 index DefenseNumber directly,
                ' and larger values are offset by 20, so 23 reads DefenseNumber(3).
                Select Case GlobalBritero.DefPlayer
                    Case 11 : Stats.STMatchupDefense = "None"
                    Case Is < 11 : Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer))
                    Case Else : Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer - 20))
                End Select

                Stats.STMatchupWinner = GlobalBritero.WinningPlayer
                Stats.STFGDistance = " "

            Case "S", "M", "L"                                            ' ------------------------------------------------ PASSING PLAY ------------------------------------
                Stats.STReceiver = Str(GlobalBritero.OffenseNumber(GlobalBritero.Carrier))
                Stats.STPasser = GlobalBritero.Passer
                Stats.STBallCarrier = " "
                Stats.STPunter = " "
                Stats.STKicker = " "
                Stats.STKOReturner = " "
                Stats.STKOReturnResult = " "
                Stats.STPTReturner = " "
                Stats.STPTReturnResult = " "
                Stats.STRunResult = " "
                ' The pass result is either the yardage or a text code chosen from ResultNumber.
                ' With zero yards, the listed codes log 0, "34" logs "blk", and every other code
                ' logs "inc".
                Select Case GlobalBritero.PassYards
                    Case 0
                        Select Case GlobalBritero.ResultNumber.Trim
                            Case "00", "24", "35", "37", "54", "55", "90", "47", "48", "49"
                                Stats.STPassResult = GlobalBritero.PassYards
                                Stats.STSackResult = " "
                            Case "34"
                                Stats.STPassResult = "blk"
                                Stats.STSackResult = " "
                            Case Else
                                Stats.STPassResult = "inc"
                                Stats.STSackResult = " "
                        End Select

                    ' For a nonzero yardage, codes "47", "48" and "49" log "sak" in place of the
                    ' yardage.
                    Case Is < 0
                        Select Case GlobalBritero.ResultNumber.Trim
                            Case "47", "48", "49"
                                Stats.STPassResult = "sak"
                                Stats.STSackResult = Stats.STSackResult
                            Case Else
                                Stats.STPassResult = GlobalBritero.PassYards
                                Stats.STSackResult = " "
                        End Select
                    Case Else
                        Select Case GlobalBritero.ResultNumber.Trim
                            Case "47", "48", "49"
                                Stats.STPassResult = "sak"
                                Stats.STSackResult = Stats.STSackResult
                            Case Else
                                Stats.STPassResult = GlobalBritero.PassYards
                                Stats.STSackResult = " "
                        End Select
                End Select
                ' An "I" turnover overrides the pass result with "int" and keeps the returner and
                ' return yards; "i" overrides it with "blk" and clears them.
                Select Case Stats.STTurnoverResult.Trim
                    Case "F"
                        Stats.STReturner = GlobalBritero.Returner
                        Stats.STReturnResult = GlobalBritero.ReturnYards
                    Case "f"
                        Stats.STReturner = GlobalBritero.Returner
                        Stats.STReturnResult = GlobalBritero.ReturnYards
                    Case "I"
                        Stats.STPassResult = "int"
                        ' 5/14/2015 make sure the Return number displays in interception results
                        Stats.STReturner = GlobalBritero.Returner

                        Stats.STReturnResult = GlobalBritero.ReturnYards
                    Case "i"
                        Stats.STPassResult = "blk"
                        Stats.STReturner = " "
                        Stats.STReturnResult = " "
                    Case Else
                        Stats.STTurnoverResult = " "
                        Stats.STReturner = " "
                        Stats.STReturnResult = " "
                End Select
                ' 2/22/2015 make sure CurrentPenaltyYards and PenaltyEnforcedKO are keyed off of correctly renamed PenaltyYards & TempPenaltyYards
                If GlobalBritero.PenaltyYards Then
                    Stats.STPenaltyResult = GlobalBritero.PenaltyYards
                ElseIf Stats.STFirstDownTouchDown.Trim = "TD" And PenaltyEnforcedKO Then
                    Stats.STPenaltyResult = PenaltyEnforcedKO
                Else
                    Stats.STPenaltyResult = " "
                End If
                Stats.STFGResult = " "
                Stats.STPuntResult = " "
                Stats.STMatchupOffense = Str(GlobalBritero.OffenseNumber(GlobalBritero.OffPlayer))
                Select Case GlobalBritero.DefPlayer
                    Case 11 : Stats.STMatchupDefense = "None"
                    Case Is < 11 : Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer))
                    Case Else : Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer - 20))
                End Select
                Stats.STMatchupWinner = GlobalBritero.WinningPlayer
                ' Trimmed because these values are written straight into the XML record.
                Stats.STTurnoverResult = Trim(Stats.STTurnoverResult)
                Stats.STReturner = Trim(Stats.STReturner)
                Stats.STReturnResult = Trim(Stats.STReturnResult)
                Stats.STFGDistance = " "
            ' For field goals, the kicker fills the kicker and both matchup slots, and the defense
            ' matchup is always "None".
            Case "F" ' ------------------------------------------------------------ FIELD GOAL ------------------------------------------------------------------------------------
                Stats.STKicker = GlobalBritero.Kicker
                Stats.STBallCarrier = " "
                Stats.STReceiver = " "
                Stats.STPunter = " "
                Stats.STPasser = " "
                Stats.STKOReturner = " "
                Stats.STKOReturnResult = " "
                Stats.STPTReturner = " "
                Stats.STPTReturnResult = " "
                Stats.STRunResult = " "
                Stats.STPassResult = " "
                Select Case Trim(Stats.STTurnoverResult)
                    Case "F"
                        Stats.STReturner = GlobalBritero.Returner
                        Stats.STReturnResult = GlobalBritero.ReturnYards
                    Case "BL"
                        Stats.STReturner = GlobalBritero.Returner
                        Stats.STReturnResult = GlobalBritero.ReturnYards
                    Case "f"
                        Stats.STReturner = " "
                        Stats.STReturnResult = " "
                End Select

                ' The turnover, returner and first-down fields are blanked after the Select, so
                ' for field goals these values are what reach the record.
                Stats.STTurnoverResult = " "
                Stats.STReturner = " "
                Stats.STReturnResult = " "
                Stats.STFirstDownTouchDown = " "
                ' 2/22/2015 make sure CurrentPenaltyYards and PenaltyEnforcedKO are keyed off of correctly renamed PenaltyYards & TempPenaltyYards
                If GlobalBritero.PenaltyYards Then
                    Stats.STPenaltyResult = GlobalBritero.PenaltyYards
                ElseIf Stats.STFirstDownTouchDown.Trim = "TD" And PenaltyEnforcedKO Then
                    Stats.STPenaltyResult = PenaltyEnforcedKO
                Else
                    Stats.STPenaltyResult = " "
                End If
                Stats.STPuntResult = " "
                Stats.STMatchupOffense = GlobalBritero.Kicker
                Stats.STMatchupDefense = "None"
                Stats.STMatchupWinner = GlobalBritero.Kicker

            ' For punts, the punter and punt returner are recorded, a first-down code is dropped,
            ' and the punt yards and punt return result come straight from GlobalBritero.
            Case "U"  ' -------------------------------------------------------------------- PUNT -------------------------------------------------------------------------------
                Stats.STPunter = GlobalBritero.Punter
                Stats.STFGResult = " "
                Stats.STKicker = " "
                ' A missing punt returner defaults to DefenseNumber(9). This is written back to
                ' GlobalBritero, so the default persists after this play.
                If GlobalBritero.PTReturner = 0 Then GlobalBritero.PTReturner = GlobalBritero.DefenseNumber(9)
                Stats.STPTReturner = GlobalBritero.PTReturner
                If Trim(Stats.STFirstDownTouchDown) = "FD" Then Stats.STFirstDownTouchDown = " "
                Stats.STBallCarrier = " "
                Stats.STReceiver = " "
                Stats.STKicker = " "
                Stats.STPasser = " "
                Stats.STKOReturner = " "
                Stats.STRunResult = " "
                Stats.STPassResult = " "
                ' 2/22/2015 make sure CurrentPenaltyYards and PenaltyEnforcedKO are keyed off of correctly renamed PenaltyYards & TempPenaltyYards
                If GlobalBritero.PenaltyYards Then
                    Stats.STPenaltyResult = GlobalBritero.PenaltyYards
                ElseIf Stats.STFirstDownTouchDown.Trim = "TD" And PenaltyEnforcedKO Then
                    Stats.STPenaltyResult = PenaltyEnforcedKO
                Else
                    Stats.STPenaltyResult = " "
                End If
                ' A blocked punt ("BL") records the returner and return yards from GlobalBritero.
                Select Case Trim(Stats.STTurnoverResult)
                    Case "BL"
                        Stats.STReturner = GlobalBritero.Returner
                        Stats.STReturnResult = GlobalBritero.ReturnYards
                End Select
                Stats.STFGResult = " "
                Stats.STPuntResult = GlobalBritero.PuntYards
                Stats.STKOReturnResult = " "
                Stats.STPTReturnResult = GlobalBritero.PTReturnResult
                Stats.STMatchupOffense = Str(GlobalBritero.OffenseNumber(GlobalBritero.OffPlayer))
                Select Case GlobalBritero.DefPlayer
                    Case 11 : Stats.STMatchupDefense = "None"
                    Case Is < 11 : Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer))
                    Case Else : Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer - 20))
                End Select
                Stats.STMatchupWinner = GlobalBritero.WinningPlayer
                ' Only the listed turnover codes survive on punts; anything else is blanked.
                Select Case Trim(Stats.STTurnoverResult)
                    Case "F", "f", "i", "I", "BL"
                    Case Else
                        Stats.STTurnoverResult = " "
                End Select
                Stats.STFGDistance = " "

            ' On kickoffs, the kicking side's player comes from OffPlayer and the returning side's
            ' from DefPlayer, which swaps the usual matchup roles below.
            Case "K" ' --------------------------------------------------------------------------- KICKOFF ---------------------------------------------------------------------------------
                Stats.STKicker = GlobalBritero.Kicker
                Stats.STKOReturner = GlobalBritero.KOReturner
                ' 4/7/2015 add tb situation on stats when the play result is a TB
                If Stats.STFirstDownTouchDown = "FD" Then Stats.STFirstDownTouchDown = " "
                Stats.STBallCarrier = " "
                Stats.STReceiver = " "
                Stats.STPunter = " "
                Stats.STPasser = " "
                Stats.STPTReturner = " "
                Stats.STRunResult = " "
                Stats.STPassResult = " "
                ' Any first-down or scoring code is cleared unless Touchdown is 1.
                If GlobalBritero.Touchdown <> 1 Then Stats.STFirstDownTouchDown = " "
                ' 2/22/2015 make sure CurrentPenaltyYards and PenaltyEnforcedKO are keyed off of correctly renamed PenaltyYards & TempPenaltyYards
                If GlobalBritero.PenaltyYards Then
                    Stats.STPenaltyResult = GlobalBritero.PenaltyYards
                ElseIf Stats.STFirstDownTouchDown.Trim = "TD" And PenaltyEnforcedKO Then
                    Stats.STPenaltyResult = PenaltyEnforcedKO
                Else
                    Stats.STPenaltyResult = " "
                End If

                Stats.STFGResult = " "
                Stats.STPuntResult = " "

                ' Record 302 is logged specially. A return result of 0 logs "ons" with
                ' OffenseNumber(8) as the matchup, 999 logs "ONS" with no matchup, and any other
                ' value logs the yardage with the kick returner.
                If PlayCurrentRecord = 302 Then
                    If GlobalBritero.KOReturnResult = 0 Then
                        Stats.STKOReturnResult = "ons"
                        Stats.STMatchupOffense = Str(GlobalBritero.OffenseNumber(8))
                    ElseIf GlobalBritero.KOReturnResult = 999 Then
                        Stats.STKOReturnResult = "ONS"
                        Stats.STMatchupOffense = "none"
                    Else
                        Stats.STKOReturnResult = GlobalBritero.KOReturnResult
                        Stats.STMatchupOffense = Str(GlobalBritero.KOReturner)
                    End If
                Else
                    ' Val of a blank field is 0. With no returner, a zero penalty logs "tb", a
                    ' "-30" penalty logs "ob", and otherwise the return result is logged.
                    If Val(GlobalBritero.KOReturner) = 0 And Val(Stats.STPenaltyResult) = 0 Then
                        Stats.STKOReturnResult = "tb"
                    ElseIf Val(GlobalBritero.KOReturner) = 0 And RTrim(Stats.STPenaltyResult) = "-30" Then
                        Stats.STKOReturnResult = "ob"
                    Else
                        Stats.STKOReturnResult = GlobalBritero.KOReturnResult
                    End If
                    ' The offense matchup uses DefPlayer: 11 means none, and values above 11 are
                    ' first reduced by 20.
                    If GlobalBritero.DefPlayer = 11 Then
                        Stats.STMatchupOffense = "None"
                    Else
                        ' The 20 is subtracted in GlobalBritero itself, so the DEFPLAYER value logged
                        ' below is the reduced index.
                        If GlobalBritero.DefPlayer > 11 Then GlobalBritero.DefPlayer = GlobalBritero.DefPlayer - 20
                        Stats.STMatchupOffense = Str(GlobalBritero.OffenseNumber(GlobalBritero.DefPlayer))
                    End If
                End If

                Stats.STPTReturnResult = " "

                ' The defense matchup is indexed by OffPlayer: 11 means none, values below 11
                ' index DefenseNumber directly, and anything larger falls back to
                ' DefenseNumber(10).
                Select Case GlobalBritero.OffPlayer
                    Case 11
                        Stats.STMatchupDefense = "None"
                    Case Is < 11
                        Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(GlobalBritero.OffPlayer))
                    Case Else
                        Stats.STMatchupDefense = Str(GlobalBritero.DefenseNumber(10))
                End Select

                Stats.STMatchupWinner = GlobalBritero.WinningPlayer

                ' Kickoffs keep only the fumble and interception codes; "BL" is not kept here,
                ' unlike punts.
                Select Case Trim(Stats.STTurnoverResult)
                    Case "F", "f", "i", "I"
                    Case Else : Stats.STTurnoverResult = " "
                End Select
                Stats.STFGDistance = " "
        End Select

        ' The new record becomes both the current and the last record.
        StatsCurrentRecord = StatsCurrentRecord + 1
        StatsLastRecord = StatsCurrentRecord
        ' This is the quarter captured on entry, not the possibly advanced GlobalBritero.Quarter.
        Dim qn As Short = OldOldYardLine

        ' create a note with the root and its elements
        Dim newnode As System.Xml.XmlElement = xmlStats.CreateElement("PLAYDATA")
        ' The children must stay in exactly this order, because they are filled by position below:
        ' 0 to 32 are the play fields, 33 to 43 the offense on field, 44 to 54 the defense on
        ' field, then 55 to 59. A new element must be appended at the end, or every later index
        ' must be shifted.
        newnode.AppendChild(xmlStats.CreateElement("PLAY"))
        newnode.AppendChild(xmlStats.CreateElement("YARDAGE"))
        newnode.AppendChild(xmlStats.CreateElement("TURNOVER"))
        newnode.AppendChild(xmlStats.CreateElement("FIRSTDOWN"))
        newnode.AppendChild(xmlStats.CreateElement("QUARTER"))
        newnode.AppendChild(xmlStats.CreateElement("DOWN"))
        newnode.AppendChild(xmlStats.CreateElement("TOGO"))
        newnode.AppendChild(xmlStats.CreateElement("TIME"))
        newnode.AppendChild(xmlStats.CreateElement("TIMEUSED"))
        newnode.AppendChild(xmlStats.CreateElement("YARDLINE"))
        newnode.AppendChild(xmlStats.CreateElement("POSSESSION"))
        newnode.AppendChild(xmlStats.CreateElement("PLAYTYPE"))
        newnode.AppendChild(xmlStats.CreateElement("BALLCARRIER"))
        newnode.AppendChild(xmlStats.CreateElement("RECEIVER"))
        newnode.AppendChild(xmlStats.CreateElement("PUNTER"))
        newnode.AppendChild(xmlStats.CreateElement("KICKER"))
        newnode.AppendChild(xmlStats.CreateElement("PASSER"))
        newnode.AppendChild(xmlStats.CreateElement("RETURNER"))
        newnode.AppendChild(xmlStats.CreateElement("KORETURNER"))
        newnode.AppendChild(xmlStats.CreateElement("PTRETURNER"))
        newnode.AppendChild(xmlStats.CreateElement("RUNRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("PASSRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("SACKRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("PENALTYRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("FGRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("PUNTRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("RETURNRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("KORETURNRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("PTRETURNRESULT"))
        newnode.AppendChild(xmlStats.CreateElement("MATCHUPOFFENSE"))
        newnode.AppendChild(xmlStats.CreateElement("MATCHUPDEFENSE"))
        newnode.AppendChild(xmlStats.CreateElement("MATCHUPWINNER"))
        newnode.AppendChild(xmlStats.CreateElement("FGDISTANCE"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD0"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD1"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD2"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD3"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD4"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD5"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD6"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD7"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD8"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD9"))
        newnode.AppendChild(xmlStats.CreateElement("OFFONFIELD10"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD0"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD1"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD2"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD3"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD4"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD5"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD6"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD7"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD8"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD9"))
        newnode.AppendChild(xmlStats.CreateElement("DEFONFIELD10"))
        newnode.AppendChild(xmlStats.CreateElement("DEFPLAY"))
        newnode.AppendChild(xmlStats.CreateElement("PLAYBYPLAY"))
        newnode.AppendChild(xmlStats.CreateElement("RESULTNUMBER"))
        newnode.AppendChild(xmlStats.CreateElement("DEFPLAYER"))
        newnode.AppendChild(xmlStats.CreateElement("TIMEREMAINING"))

        ' now write to the XmlElement's elements
        ' current record
        newnode.ChildNodes(0).InnerText = PlayBritero.PlayCurrentRecord.ToString
        newnode.ChildNodes(1).InnerText = GlobalBritero.YardageGained.ToString
        newnode.ChildNodes(2).InnerText = Stats.STTurnoverResult
        newnode.ChildNodes(3).InnerText = Stats.STFirstDownTouchDown
        newnode.ChildNodes(4).InnerText = qn.ToString
        newnode.ChildNodes(5).InnerText = GlobalBritero.OldDown.ToString
        newnode.ChildNodes(6).InnerText = GlobalBritero.OldToGo.ToString
        newnode.ChildNodes(7).InnerText = Stats.STTime
        ' The difference from the previously logged clock is normally the time this play used. It
        ' turns negative when the clock was reset for a new quarter, so the previous remaining
        ' time is used instead. For example, 20 seconds left, then a reset to a full quarter, logs
        ' 20.
        TimeUsedLastPlay = PreviousTimeRemaining - GlobalBritero.TimeRemaining
        If TimeUsedLastPlay < 0 Then TimeUsedLastPlay = PreviousTimeRemaining
        ' Stored so the next play's record can measure against this clock.
        PreviousTimeRemaining = GlobalBritero.TimeRemaining

        newnode.ChildNodes(8).InnerText = TimeUsedLastPlay

        newnode.ChildNodes(9).InnerText = GlobalBritero.OldYardLine.ToString
        newnode.ChildNodes(10).InnerText = Stats.STPossession
        newnode.ChildNodes(11).InnerText = Stats.STPlayType
        newnode.ChildNodes(12).InnerText = Stats.STBallCarrier
        newnode.ChildNodes(13).InnerText = Stats.STReceiver
        newnode.ChildNodes(14).InnerText = Stats.STPunter
        newnode.ChildNodes(15).InnerText = Stats.STKicker
        newnode.ChildNodes(16).InnerText = Stats.STPasser
        newnode.ChildNodes(17).InnerText = Stats.STReturner
        newnode.ChildNodes(18).InnerText = Stats.STKOReturner
        newnode.ChildNodes(19).InnerText = Stats.STPTReturner
        newnode.ChildNodes(20).InnerText = Stats.STRunResult
        newnode.ChildNodes(21).InnerText = Stats.STPassResult
        newnode.ChildNodes(22).InnerText = Stats.STSackResult
        newnode.ChildNodes(23).InnerText = Stats.STPenaltyResult
        newnode.ChildNodes(24).InnerText = Stats.STFGResult
        newnode.ChildNodes(25).InnerText = Stats.STPuntResult
        newnode.ChildNodes(26).InnerText = Stats.STReturnResult
        newnode.ChildNodes(27).InnerText = Stats.STKOReturnResult
        newnode.ChildNodes(28).InnerText = Stats.STPTReturnResult
        newnode.ChildNodes(29).InnerText = Stats.STMatchupOffense
        newnode.ChildNodes(30).InnerText = Stats.STMatchupDefense
        newnode.ChildNodes(31).InnerText = Stats.STMatchupWinner
        newnode.ChildNodes(32).InnerText = Stats.STFGDistance
        ' The OFFONFIELD and DEFONFIELD elements take slots 0 through 10 of each side's number
        ' array, in order.
        For i As Integer = 0 To 10
            newnode.ChildNodes(33 + i).InnerText = GlobalBritero.OffenseNumber(i).ToString
        Next
        For i As Integer = 0 To 10
            newnode.ChildNodes(44 + i).InnerText = GlobalBritero.DefenseNumber(i).ToString
        Next
        newnode.ChildNodes(55).InnerText = lblDefAction.Text
        newnode.ChildNodes(56).InnerText = PlayByPlay
        ' 4/25/2015 add ResultNumber, DefPlayer & TimeRemaining to xmlStats file
        newnode.ChildNodes(57).InnerText = GlobalBritero.ResultNumber
        newnode.ChildNodes(58).InnerText = GlobalBritero.DefPlayer
        newnode.ChildNodes(59).InnerText = GlobalBritero.TimeRemaining

        ' append the element to the xmlStats document after we have filled in all the elements
        xmlStats.DocumentElement.AppendChild(newnode.CloneNode(True))


        ' 8/8/2014 - make display match File
		Stats.STTurnoverResult = ""
		' These fields are blanked after logging so the next play starts empty; the other Stats
		' fields are overwritten per play type instead.
		Stats.STPasser = ""
		Stats.STBallCarrier = ""
		Stats.STReceiver = ""
		Stats.STPTReturner = ""
		Stats.STFirstDownTouchDown = ""
        Stats.STReturnResult = ""

		
		' Per-play values are reset after the record is written, so they cannot be logged again on
		' the next play.
		GlobalBritero.ReturnYards = 0
        PenaltyNumber = "None"
		AbortStatsKeep = True
		
		' Period setup runs last, after the play's record already holds the state from before the
		' change.
		Select Case ChogPlay
			Case "None" 'Do nothing
				
			' Halftime gives each team 3 timeouts. When the home team received the opening
			' kickoff, OffensiveTeam becomes the visitor and the home team is prompted to choose a
			' kickoff, with the wind set so home plays WITH it; otherwise the roles and wind are
			' mirrored.
			Case "Halftime" 'Clear Time outs
				GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "HalfTime. "
				VTimeouts = 3
				HTimeouts = 3
				OPackage = 14
				DFormation = 12 'PT Defense's
				If GlobalBritero.ReceivedFirstKO = lblHome.Text Then
					GlobalBritero.OffensiveTeam = lblVisitor.Text
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & lblHome.Text.Trim & ", choose the type of kickoff you want to execute. "
					If HomeTeamWind <> "NONE" Then HomeTeamWind = "WITH"
				Else
					GlobalBritero.OffensiveTeam = lblHome.Text
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & lblVisitor.Text.Trim & ", choose the type of kickoff you want to execute. "
					If HomeTeamWind <> "NONE" Then HomeTeamWind = "AGAINST"
				End If
				GlobalBritero.Touchdown = 0
				GlobalBritero.PenaltyYards = 0
				' After this assignment, ReceivedFirstKO no longer holds a team name, so later
				' comparisons with the team labels do not match it.
				GlobalBritero.ReceivedFirstKO = "Halftime"
				GlobalBritero.CommandButtonSituation = 100
				
			' Overtime clears the end-of-game marker, gives each team 2 timeouts, restores a full
			' TIMEQUARTER clock and selects button situation 101.
			Case "Overtime" 'Setup Overtime Packages
                EndOfGameMarker = "No"
				GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "End of Regulation. Overtime. "
				OPackage = 11
				OFormation = 14
				DFormation = 12
				DPackage = 13

                '4/5/2014 make OT time the same as Game time Quarter.
                GlobalBritero.TimeRemaining = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
				GlobalBritero.Touchdown = 0
				VTimeouts = 2
				HTimeouts = 2
				GlobalBritero.TimeUsed = 0
				GlobalBritero.TimeUsedHuddle = 0
				GlobalBritero.CommandButtonSituation = 101
				' Indexes 1 through 110 of all four per-player counters are each reduced by 5 and
				' floored at 0, so 12 becomes 7 and 3 becomes 0; index 0 is untouched.
				For Counter = 1 To 11 * 10
					GlobalBritero.VisitCarries(Counter) = GlobalBritero.VisitCarries(Counter) - 5
					If GlobalBritero.VisitCarries(Counter) < 0 Then GlobalBritero.VisitCarries(Counter) = 0
					GlobalBritero.HomeCarries(Counter) = GlobalBritero.HomeCarries(Counter) - 5
					If GlobalBritero.HomeCarries(Counter) < 0 Then GlobalBritero.HomeCarries(Counter) = 0
					GlobalBritero.VInTheGame(Counter) = GlobalBritero.VInTheGame(Counter) - 5
					If GlobalBritero.VInTheGame(Counter) < 0 Then GlobalBritero.VInTheGame(Counter) = 0
					GlobalBritero.HInTheGame(Counter) = GlobalBritero.HInTheGame(Counter) - 5
					If GlobalBritero.HInTheGame(Counter) < 0 Then GlobalBritero.HInTheGame(Counter) = 0
				Next
				
		End Select
	End Sub
End Class
