' Turns the penalty flagged on the last play into yardage, an enforcement spot, a down and
' play-by-play text. It works on the shared GlobalBritero and PlayBritero state and on option
' values read from xmlStats. PenltyNet first works out which team label is the offense and which
' the defense. A Select on PenaltyNumber then sets the penalty's yardage (negative when it costs
' the offense), its description, the side that fouled, how it affects the down, and whether it is
' marked from the end of the play. A shared pass applies the half-the-distance limit, turns the
' accepted and declined outcomes into yard-line and down text, and appends the accept/refuse
' choice to PlayByPlay. Timeouts, offsetting fouls and touchdowns that stand leave early, handing
' off to StatsKeeper2 or FirstDownNet; otherwise CommandButtonSituation is set from the side that
' fouled.
Option Strict Off
Option Explicit On
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Expects PenaltyNumber to hold a code string and GlobalBritero to hold the pre-penalty
	''' YardLine, YardageGained, Down and ToGo. Field position is one 0–100 scale whose values below
	''' 50 are labelled with the home team. A home offense therefore advances by adding to YardLine
	''' and a visitor offense by subtracting, and 100 serves below as the touchdown marker in both
	''' directions.
	''' </summary>
	Public Sub PenltyNet()
		' Both spellings collapse to "HurryUp.", so the delay-of-game check further down only has
		' to test one value.
		If lblSpeedSetting.Text = "HurryUp" Or lblSpeedSetting.Text = "HurryUp." Then lblSpeedSetting.Text = "HurryUp."
		Dim NewDown As Short
		Dim DelayGame As Boolean
		Dim RandomNumberTen, RandomNumberTwenty As Integer
		Dim RandomNumber30 As Short
		Dim PenltyOnO, PenltyOnD, PenltyOther, MidFieldResult, NoPenaltyResult As String
		Dim AcceptResult, WhatDown, OldDownText As String
		Dim NoFlagAllow, SpotAfterPlay, mDisplaySafety As Boolean
		Dim mPenaltyFront As String
		Dim PenaltyQuadrant, PenaltySpot, PenaltyPlace, NoPenaltyPlace As Short
		mDisplaySafety = False
		' A PenltyS starting with "Flags" is set aside as a prefix and cleared so each case can
		' write its own description. It is put back in front after the Select. Mid returns
		' whatever is there for shorter strings.
		If Mid(GlobalBritero.PenltyS, 1, 5) = "Flags" Then
			mPenaltyFront = GlobalBritero.PenltyS
			GlobalBritero.PenltyS = ""
		End If
		' In the "HurryUp." setting a delay of game is handled by the false-start case instead, so
		' no timeout can be spent on it.
		If PenaltyNumber = "18" And lblSpeedSetting.Text = "HurryUp." Then PenaltyNumber = "15"
		' The raw gain is saved before any case rewrites YardageGained. The refuse text near the
		' end places the ball with this saved value, so this line must stay ahead of the Select.
		GlobalBritero.YardageGainedWithoutPenalty = GlobalBritero.YardageGained
		Dim OldYardageGained As Integer
		OldYardageGained = GlobalBritero.YardageGained
		' Ranges: RandomNumberTen 1–5, RandomNumberTwenty 0–9, RandomNumber30 1–12. Int floors the
		' Rnd product, so assigning it to the integer variables is exact.
		RandomNumberTen = Int((5 * Rnd()) + 1)
		RandomNumberTwenty = Int(10 * Rnd())
		RandomNumber30 = Int((Rnd() * 12) + 1)
		' Offense is matched against the trimmed home label, but the untrimmed label text is what
		' goes into PenltyOnO and PenltyOnD. Later branches compare PenltyOn against these same
		' stored strings to tell an offensive foul from a defensive one.
		If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
			PenltyOnO = Me.lblHome.Text
			PenltyOnD = Me.lblVisitor.Text
		Else
			PenltyOnO = Me.lblVisitor.Text
			PenltyOnD = Me.lblHome.Text
		End If
		NoFlagAllow = False
		DelayGame = False
		
		' Each case sets PenaltyYards, PenltyS, PenltyOn, the other team in PenltyOther,
		' DownInfluence and SpotAfterPlay. DownInfluence 0 lets yardage decide the down, 1 gives a
		' first down and 2 names the next down. Yardages come from nodes under
		' /STATSDATA/GAMEOPTIONS/PENALTY read with Val, so non-numeric text gives 0. A missing
		' node makes SelectSingleNode return Nothing, and reading InnerText then throws.
		Select Case PenaltyNumber
			' "None" goes on to the shared enforcement below with no fields set here, whereas an
			' unlisted code leaves through Case Else.
			Case "None"
			Case "12"
				'Offensive Personal Foul - Block in the back
				GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OPERSONALFOUL").InnerText.Trim)
				' The gain stands because this foul is marked from where the play ended.
				GlobalBritero.YardageGained = GlobalBritero.YardageGainedWithoutPenalty
				GlobalBritero.PenltyS = "Illegal block in the back"
				GlobalBritero.PenltyOn = PenltyOnO
				PenltyOther = PenltyOnD
				' Each …LOD switch picks between naming the next down (2) and letting yardage
				' decide (0). A value other than "Y" or "N" leaves DownInfluence as it was before
				' the call, and the same holds for every option switch below.
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OPERSONALFOULLOD").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 2
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				SpotAfterPlay = True
				NoFlagAllow = False
				GlobalBritero.TimeUsedHuddle = 0
			Case "15"
				'False start
				GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OFALSESTART").InnerText.Trim)
				' The play never counts, so the gain is wiped. The same PlayCurrentRecord value is
				' set here as in the encroachment case and on the offsetting-foul path.
				GlobalBritero.YardageGained = 0
				GlobalBritero.PenltyS = "Illegal motion"
				GlobalBritero.PenltyOn = PenltyOnO
				PenltyOther = PenltyOnD
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OFALSESTARTLOD").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 2
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				
				PlayBritero.PlayCurrentRecord = 998
				
				SpotAfterPlay = False
				GlobalBritero.TimeUsedHuddle = 0
				' DelayGame makes the message say the penalty is accepted automatically, and it
				' suppresses the refuse text.
				DelayGame = True
			Case "16"
				'Offensive Pass Interference
				GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OPASSINTERFERENCE").InnerText.Trim)
				' Interference by the offense cancels the whole gain, and the foul is marked from
				' the line of scrimmage.
				GlobalBritero.YardageGained = 0
				GlobalBritero.PenltyS = "Offensive pass interference"
				GlobalBritero.PenltyOn = PenltyOnO
				PenltyOther = PenltyOnD
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OPASSINTERFERENCELOD").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 2
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				
				SpotAfterPlay = False
				GlobalBritero.TimeUsedHuddle = 0
			Case "17"
				'Defensive Pass Interference
				Select Case Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DPASSINTERFERENCE").InnerText.Trim)
					Case Is = 20
						' Rating C gives 0–9, D gives 1–29 raised to at least 10, and E gives
						' 30–39; other ratings leave PenaltyYards as it stood. Example: rating E
						' with a roll of 5 gives 35.
						Select Case GlobalBritero.OffRating.Trim
							Case "C"
								GlobalBritero.PenaltyYards = CType(RandomNumberTwenty, Short)
							Case "D"
								GlobalBritero.PenaltyYards = Int((Rnd() * 20) + 1) + RandomNumberTwenty
								If GlobalBritero.PenaltyYards < 10 Then
									GlobalBritero.PenaltyYards = 10
								End If
							Case "E"
								GlobalBritero.PenaltyYards = 30 + RandomNumberTwenty
						End Select
						' A non-zero gain caps the drawn yardage, so the 35 above becomes 22 after
						' a 22-yard gain. A zero gain leaves the draw uncapped.
						If GlobalBritero.PenaltyYards > GlobalBritero.YardageGained And GlobalBritero.YardageGained <> 0 Then
							GlobalBritero.PenaltyYards = GlobalBritero.YardageGained
						End If
					Case Else
						GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DPASSINTERFERENCE").InnerText.Trim)
				End Select
				
				GlobalBritero.PenltyS = "Defensive pass interference "
				' The foul spot may not reach the goal line. A home offense at 85 drawing 20 would
				' pass 99, so it gets 14 and ends at the 99. A visitor offense at 10 drawing 15
				' gets 9 and ends at the 1.
				If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
					If GlobalBritero.YardLine + GlobalBritero.PenaltyYards > 99 Then
						GlobalBritero.PenaltyYards = 99 - GlobalBritero.YardLine
						GlobalBritero.PenltyS = GlobalBritero.PenltyS & "in the end zone"
					End If
				Else
					If GlobalBritero.YardLine - GlobalBritero.PenaltyYards < 1 Then
						GlobalBritero.PenaltyYards = GlobalBritero.YardLine - 1
						GlobalBritero.PenltyS = GlobalBritero.PenltyS & "in the end zone"
					End If
				End If
				GlobalBritero.PenltyOn = PenltyOnD
				PenltyOther = PenltyOnO
				' This reads the 1ST switch, so "Y" gives an automatic first down rather than
				' advancing the down.
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DPASSINTERFERENCE1ST").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 1
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				SpotAfterPlay = False
				GlobalBritero.TimeUsedHuddle = 0
			' With a timeout left, the offense spends one instead of being flagged. PenaltyYards
			' is zeroed, and AcceptResult = "Yes" makes the method leave right after the Select.
			' Only with no timeouts left is the ODELAY yardage charged and accepted automatically.
			Case "18"
				'Delay of game
				If GlobalBritero.OffensiveTeam = Me.lblHome.Text Then
					If GlobalBritero.HTimeouts > 0 Then
						' Int(Rnd() * 2) gives 0 or 1 for the seconds shown.
						GlobalBritero.PlayByPlay = GlobalBritero.OffenseName(0) + " calls a timeout with " + Trim(Str(Int(Rnd() * 2))) & " second left on the play clock. "
						GlobalBritero.HTimeouts -= 1
						lblHTimeouts.Text = GlobalBritero.HTimeouts.ToString
						PlayBritero.PlayCurrentRecord = 999
						GlobalBritero.PenaltyYards = 0
						AcceptResult = "Yes"
					Else
						GlobalBritero.PlayByPlay = "They didn't get the snap off in time.  The play is whistled dead. "
						GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/ODELAY").InnerText.Trim)
						GlobalBritero.PenltyS = "Delay of game"
						GlobalBritero.PenltyOn = PenltyOnO
						PenltyOther = PenltyOnD
						PlayBritero.PlayCurrentRecord = 998
						DelayGame = True
					End If
				Else
					If GlobalBritero.VTimeouts > 0 Then
						GlobalBritero.PlayByPlay = GlobalBritero.OffenseName(0) + " calls a timeout with " + Trim(Str(Int(Rnd() * 2))) & " second left on the play clock. "
						GlobalBritero.VTimeouts -= 1
						lblVTimeouts.Text = GlobalBritero.VTimeouts.ToString
						PlayBritero.PlayCurrentRecord = 999
						GlobalBritero.PenaltyYards = 0
						AcceptResult = "Yes"
					Else
						GlobalBritero.PlayByPlay = "They didn't get the snap off in time.  The play is whistled dead. "
						GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/ODELAY").InnerText.Trim)
						GlobalBritero.PenltyS = "Delay of game"
						GlobalBritero.PenltyOn = PenltyOnO
						PenltyOther = PenltyOnD
						PlayBritero.PlayCurrentRecord = 998
						DelayGame = True
					End If
				End If
				' Both outcomes wipe the gain and ignore the down options, so yardage alone
				' decides the down.
				GlobalBritero.YardageGained = 0
				GlobalBritero.DownInfluence = 0
				SpotAfterPlay = False
				GlobalBritero.TimeUsedHuddle = 0
			Case "19"
				'Holding
				GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OHOLDING").InnerText.Trim)
				GlobalBritero.PenltyS = "Holding "
				GlobalBritero.PenltyOn = PenltyOnO
				PenltyOther = PenltyOnD
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OHOLDINGLOD").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 2
						' On kickoff and punt formations, or on U plays, the loss-of-down option
						' is switched off.
						If GlobalBritero.OFormation = 14 Or GlobalBritero.OFormation = 15 Or GlobalBritero.PlayType = "U" Then GlobalBritero.DownInfluence = 0
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				
				' Holding during a kick caps the return. Kickoff returns keep at most 10–19 yards
				' and punt returns at most 0–9, while OldYardageGained keeps the original.
				' Example: a 35-yard kickoff return with RandomNumberTwenty 4 keeps 14.
				If GlobalBritero.OFormation = 14 Then
					'kickoff
					GlobalBritero.OldYardageGained = GlobalBritero.YardageGained
					Dim KOWithPenalty As Integer = 10 + RandomNumberTwenty
					If GlobalBritero.YardageGained < KOWithPenalty Then KOWithPenalty = GlobalBritero.YardageGained
					GlobalBritero.YardageGained = CType(KOWithPenalty, Short)
					GlobalBritero.KOReturnResult = CType(KOWithPenalty, Short)
					GlobalBritero.ReturnYards = CType(KOWithPenalty, Short)
				ElseIf GlobalBritero.OFormation = 15 Or GlobalBritero.PlayType = "U" Then
					'punt
					GlobalBritero.OldYardageGained = GlobalBritero.YardageGained
					Dim PuntWithPenalty As Integer = RandomNumberTwenty
					If GlobalBritero.YardageGained < PuntWithPenalty Then PuntWithPenalty = GlobalBritero.YardageGained
					GlobalBritero.YardageGained = CType(PuntWithPenalty, Short)
					GlobalBritero.PTReturnResult = PuntWithPenalty
					GlobalBritero.ReturnYards = CType(PuntWithPenalty, Short)
				Else
					' Holding on other plays erases the gain and any return result.
					GlobalBritero.OldYardageGained = GlobalBritero.YardageGained
					GlobalBritero.YardageGained = 0
					GlobalBritero.PTReturnResult = ""
					GlobalBritero.ReturnYards = 0
					' On S, M or L plays without a turnover, a home offense inside its own 5, or a
					' visitor offense beyond 95, gives up a safety. PenaltyYards is set to carry
					' the ball exactly to its own goal line: home at 3 gives -3, and visitor at 97
					' gives -3.
					If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim And GlobalBritero.Turnover <> 1 And (GlobalBritero.PlayType = "S" Or GlobalBritero.PlayType = "M" Or GlobalBritero.PlayType = "L") Then
						If GlobalBritero.YardLine < 5 Then
							GlobalBritero.PenaltyYards = CType(-GlobalBritero.YardLine, Short)
							mDisplaySafety = True
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Holding in the end zone for a safety!"
						End If
					ElseIf GlobalBritero.OffensiveTeam = Me.lblVisitor.Text.Trim And GlobalBritero.Turnover <> 1 And (GlobalBritero.PlayType = "S" Or GlobalBritero.PlayType = "M" Or GlobalBritero.PlayType = "L") Then
						If GlobalBritero.YardLine > 95 Then
							GlobalBritero.PenaltyYards = CType(0 - (100 - GlobalBritero.YardLine), Short)
							mDisplaySafety = True
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Holding in the end zone for a safety!"
						End If
					End If
				End If
				
				SpotAfterPlay = False
				' Holding on a kick play is marked from the end of the return, since the capped
				' return yards above were kept.
				If GlobalBritero.OFormation = 14 Or GlobalBritero.OFormation = 15 Then
					SpotAfterPlay = True
				End If
				
				GlobalBritero.TimeUsedHuddle = 0
			Case "20"
				'Defensive Holding
				GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DHOLDING").InnerText.Trim)
				GlobalBritero.PenltyS = "Defensive holding"
				GlobalBritero.PenltyOn = PenltyOnD
				PenltyOther = PenltyOnO
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DHOLDING1ST").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 1
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				
				SpotAfterPlay = False
				GlobalBritero.TimeUsedHuddle = 0
			Case "28", "29", "30"
				'Unnecessary roughness
				'defensive roughness
				If GlobalBritero.PlayType = "U" Or GlobalBritero.PlayType = "K" Then RandomNumber30 = RandomNumber30 - 2
				' Rolls 1–6 charge the defense, 7–10 the offense, and 11–12 both teams.
				' WeirdPlayPBP "P8" forces the defensive branch, while "P6" blocks it, so rolls up
				' to 10 fall to the offensive one.
				If (RandomNumber30 <= 6 And WeirdPlayPBP <> "P6") Or WeirdPlayPBP = "P8" Then
					GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DPERSONALFOUL").InnerText.Trim)
					GlobalBritero.PenltyS = "Unnecessary roughness"
					GlobalBritero.PenltyOn = PenltyOnD
					PenltyOther = PenltyOnO
					Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DPERSONALFOUL1ST").InnerText.Trim
						Case "Y"
							GlobalBritero.DownInfluence = 1
							If GlobalBritero.OFormation = 14 Or GlobalBritero.OFormation = 15 Or GlobalBritero.PlayType = "U" Then
								GlobalBritero.DownInfluence = 0
							End If
						Case "N"
							GlobalBritero.DownInfluence = 0
					End Select
					' With OPackage 15 the gain is taken back out of YardLine in the offense's
					' direction, then zeroed before enforcement.
					If GlobalBritero.OPackage = 15 Then
						If GlobalBritero.OffensiveTeam = Me.lblHome.Text Then
							GlobalBritero.YardLine = CType(GlobalBritero.YardLine - GlobalBritero.YardageGained, Short)
						End If
						If GlobalBritero.OffensiveTeam = Me.lblVisitor.Text Then
							GlobalBritero.YardLine = CType(GlobalBritero.YardLine + GlobalBritero.YardageGained, Short)
						End If
						GlobalBritero.YardageGained = 0
						GlobalBritero.PTReturnResult = "0"
					End If
				ElseIf RandomNumber30 <= 10 Then
					'offensive roughness
					GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OPERSONALFOUL").InnerText.Trim)
					GlobalBritero.PenltyS = "Unsportsmanlike conduct"
					GlobalBritero.PenltyOn = PenltyOnO
					PenltyOther = PenltyOnD
					GlobalBritero.DownInfluence = 2
					If GlobalBritero.OFormation = 14 Or GlobalBritero.OFormation = 15 Or GlobalBritero.PlayType = "U" Then
						GlobalBritero.DownInfluence = 0
					End If
				Else
					'roughness on both teams
					'this one replays the down
					GlobalBritero.PenaltyYards = 0
					GlobalBritero.PenltyS = "Unsportsmanlike conduct on both teams.  Offsetting fouls.  The down will be replayed."
					GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "Unsportsmanlike conduct on both teams.  Offsetting fouls.  Play will be replayed."
					GlobalBritero.YardageGained = 0
					GlobalBritero.RushYards = 0
					GlobalBritero.PassYards = 0
					GlobalBritero.DownInfluence = 0
					PlayBritero.PlayCurrentRecord = 998
					GlobalBritero.CommandButtonSituation = 1 'players press a button to start a play
					StatsKeeper2()
					Exit Sub
				End If
				
				' These fouls are marked from the end of the play. NoFlagAllow also lets a
				' touchdown that reached the end zone stand, and it adds " after the play" to the
				' description.
				SpotAfterPlay = True
				NoFlagAllow = True
				
				GlobalBritero.TimeUsedHuddle = 0
			Case "35"
				'Defensive face mask
				If RandomNumber30 <= 8 Then
					GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMINOR").InnerText.Trim)
					GlobalBritero.PenltyS = "Face mask"
					GlobalBritero.PenltyOn = PenltyOnD
					PenltyOther = PenltyOnO
				Else
					GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMINOR").InnerText.Trim)
					GlobalBritero.PenltyS = "Face mask"
					GlobalBritero.PenltyOn = PenltyOnO
					PenltyOther = PenltyOnD
				End If
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMINOR1ST").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 1
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				
				
				SpotAfterPlay = True
				NoFlagAllow = False
				GlobalBritero.TimeUsedHuddle = 0
			Case "36"
				'Incidental face mask
				GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMINOR").InnerText.Trim)
				GlobalBritero.PenltyS = "Incidental Face mask"
				GlobalBritero.PenltyOn = PenltyOnD
				PenltyOther = PenltyOnO
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMINOR1ST").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 1
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				SpotAfterPlay = True
				NoFlagAllow = False
				GlobalBritero.TimeUsedHuddle = 0
			Case "37"
				'Defensive face mask major
				If RandomNumber30 <= 8 Then
					GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMAJOR").InnerText.Trim)
					GlobalBritero.PenltyS = "Twisting face mask"
					GlobalBritero.PenltyOn = PenltyOnD
					PenltyOther = PenltyOnO
					Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMAJOR1ST").InnerText.Trim
						Case "Y"
							GlobalBritero.DownInfluence = 1
						Case "N"
							GlobalBritero.DownInfluence = 0
					End Select
				Else
					GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OPERSONALFOUL").InnerText.Trim)
					GlobalBritero.PenltyS = "Twisting face mask"
					GlobalBritero.PenltyOn = PenltyOnO
					PenltyOther = PenltyOnD
					Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OPERSONALFOULLOD").InnerText.Trim
						Case "Y"
							GlobalBritero.DownInfluence = 2
						Case "N"
							GlobalBritero.DownInfluence = 0
					End Select
				End If
				
				
				SpotAfterPlay = True
				NoFlagAllow = True
				GlobalBritero.TimeUsedHuddle = 0
			Case "38"
				'Major face mask
				GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMAJOR").InnerText.Trim)
				GlobalBritero.PenltyS = "Twisting face mask"
				GlobalBritero.PenltyOn = PenltyOnD
				PenltyOther = PenltyOnO
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMINOR1ST").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 1
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				SpotAfterPlay = True
				NoFlagAllow = True
				GlobalBritero.TimeUsedHuddle = 0
			Case "39"
				'Off side defense
				GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DOFFSIDES").InnerText.Trim)
				' With no gain the foul is called encroachment, with no down change and the same
				' PlayCurrentRecord value as a false start. Otherwise the 1ST option decides the
				' down.
				If GlobalBritero.YardageGained = 0 Then
					GlobalBritero.PenltyS = "Encroachment"
					GlobalBritero.DownInfluence = 0
					PlayBritero.PlayCurrentRecord = 998
				Else
					GlobalBritero.PenltyS = "Offsides, defense"
					Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DOFFSIDES1ST").InnerText.Trim
						Case "Y"
							GlobalBritero.DownInfluence = 1
						Case "N"
							GlobalBritero.DownInfluence = 0
					End Select
				End If
				GlobalBritero.PenltyOn = PenltyOnD
				PenltyOther = PenltyOnO
				SpotAfterPlay = False
				GlobalBritero.TimeUsedHuddle = 0
			Case "69"
				'Twisting face mask
				GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMAJOR").InnerText.Trim)
				GlobalBritero.PenltyS = "Twisting face mask"
				GlobalBritero.PenltyOn = PenltyOnD
				PenltyOther = PenltyOnO
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/DFACEMASKMINOR1ST").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 1
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				SpotAfterPlay = True
				NoFlagAllow = True
				GlobalBritero.TimeUsedHuddle = 0
			Case "99"
				'Intentional grounding
				GlobalBritero.PenaltyYards = -Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OGROUNDING").InnerText.Trim)
				' A configured 20 is replaced by a draw of 1–20 raised to at least 10, so
				' grounding then costs 10–20 yards.
				If GlobalBritero.PenaltyYards = -20 Then 
					GlobalBritero.PenaltyYards = CType((-Int((Rnd() * 20) + 1)), Short)
					If GlobalBritero.PenaltyYards > -10 Then
						GlobalBritero.PenaltyYards = -10
					End If
				End If
				GlobalBritero.PenltyS = "Intentional Grounding "
				GlobalBritero.PenltyOn = PenltyOnO
				PenltyOther = PenltyOnD
				Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/OGROUNDINGLOD").InnerText.Trim
					Case "Y"
						GlobalBritero.DownInfluence = 2
					Case "N"
						GlobalBritero.DownInfluence = 0
				End Select
				
				
				
				GlobalBritero.OldYardageGained = GlobalBritero.YardageGained
				GlobalBritero.YardageGained = 0
				GlobalBritero.PTReturnResult = ""
				GlobalBritero.ReturnYards = 0
				' A home offense standing no farther from its own goal than the penalty distance
				' gives up a safety. For a visitor offense the test is at or beyond 100 plus the
				' negative penalty. Example: home at 8 with -10 becomes -8.
				If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim And GlobalBritero.Turnover <> 1 And (GlobalBritero.PlayType = "S" Or GlobalBritero.PlayType = "M" Or GlobalBritero.PlayType = "L") Then
					If GlobalBritero.YardLine <= -GlobalBritero.PenaltyYards Then
						GlobalBritero.PenaltyYards = CType(-GlobalBritero.YardLine, Short)
						mDisplaySafety = True
						GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Intentional grounding in the end zone for a safety!"
					End If
				ElseIf GlobalBritero.OffensiveTeam = Me.lblVisitor.Text.Trim And GlobalBritero.Turnover <> 1 And (GlobalBritero.PlayType = "S" Or GlobalBritero.PlayType = "M" Or GlobalBritero.PlayType = "L") Then
					If GlobalBritero.YardLine >= (100 + GlobalBritero.PenaltyYards) Then
						GlobalBritero.PenaltyYards = CType(0 - (100 - GlobalBritero.YardLine), Short)
						mDisplaySafety = True
						GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Intentional grounding in the end zone for a safety!"
					End If
				End If
				SpotAfterPlay = False
				GlobalBritero.TimeUsedHuddle = 0
			' Unknown codes return here, but YardageGainedWithoutPenalty and a cleared "Flags"
			' PenltyS stay as already changed.
			Case Else
				Exit Sub
		End Select
		' Only the delay-of-game timeout branch sets AcceptResult. It clears the penalty and the
		' gain so the next snap can start.
		If AcceptResult = "Yes" Then
			GlobalBritero.PenaltyOnPlay = "No"
			GlobalBritero.YardageGained = 0
			GlobalBritero.CommandButtonSituation = 1 'players press a button to start a play
			Exit Sub
		End If
		
		' Restores the "Flags" prefix saved at the start, if there was one, ahead of the case's
		' description.
		GlobalBritero.PenltyS = mPenaltyFront & GlobalBritero.PenltyS
		
		' On K and U plays an offensive foul always forces DownInfluence 1, overriding whatever
		' the case set.
		If GlobalBritero.PlayType = "K" Or GlobalBritero.PlayType = "U" Then
			If GlobalBritero.PenltyOn = PenltyOnO Then GlobalBritero.DownInfluence = 1
		End If
		If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
			' The half-distance limit works from PenaltySpot, the foul point: the end of the play
			' when SpotAfterPlay is set, else the line of scrimmage. Defensive pass interference
			' is skipped because its case already clamped the yardage, and so is a safety.
			If NoFlagAllow = True And (GlobalBritero.YardLine + GlobalBritero.YardageGained) >= 100 Then
				'if the ball is in the endzone and the penalty is on the home team it is no gain
			Else
				If PenaltyNumber <> "17" And mDisplaySafety = False Then
					If SpotAfterPlay = True Then
						PenaltyQuadrant = GlobalBritero.YardageGained
						PenaltySpot = GlobalBritero.YardLine + GlobalBritero.YardageGained
					Else
						PenaltyQuadrant = 0
						PenaltySpot = GlobalBritero.YardLine
					End If
					' Each standard distance has its own trigger zone: 15 yards within 30 of the
					' goal, 10 within 20, 5 within 10, and any other non-zero distance within
					' twice itself. 50 - |50 - x| is the distance from x to the nearer goal,
					' halved and floored. Example: a home offensive -15 at the 20 gives -Int(20 /
					' 2) = -10, and a defensive 15 at the 90 gives Int(10 / 2) = 5.
					Select Case Math.Abs(GlobalBritero.PenaltyYards)
						Case Is = 15
							Select Case PenaltySpot
								Case Is < 30
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
								Case Is > 70
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
							End Select
						Case Is = 10
							Select Case PenaltySpot
								Case Is < 20
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
								Case Is > 80
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
							End Select
						Case Is = 5
							Select Case PenaltySpot
								Case Is < 10
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
								Case Is > 90
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
							End Select
						Case 0
						Case Else
							Select Case PenaltySpot
								Case Is < (Math.Abs(GlobalBritero.PenaltyYards) * 2)
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
								Case Is > (100 - GlobalBritero.PenaltyYards * 2)
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine + PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
							End Select
					End Select
				End If
			End If
		Else					'if on the road team
			' Mirrors the home branch for a visitor offense moving toward 0: the trigger zones
			' swap sides and PenaltySpot subtracts the gain. Example: an offensive -15 at the 80
			' gives -Int((50 - 30) / 2) = -10.
			If NoFlagAllow = True And (GlobalBritero.YardLine - GlobalBritero.YardageGained) <= 0 Then
				'if the ball is in the endzone and the penalty is on the visitor no gain
			Else
				If PenaltyNumber <> "17" Then
					If SpotAfterPlay = True Then
						PenaltyQuadrant = GlobalBritero.YardageGained
						PenaltySpot = GlobalBritero.YardLine - GlobalBritero.YardageGained
					Else
						PenaltyQuadrant = 0
						PenaltySpot = GlobalBritero.YardLine
					End If
					Select Case Math.Abs(GlobalBritero.PenaltyYards)
						Case Is = 15
							Select Case PenaltySpot
								Case Is > 70
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
								Case Is < 30
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
							End Select
						Case Is = 10
							Select Case PenaltySpot
								Case Is > 80
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
								Case Is < 20
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
							End Select
						Case Is = 5
							Select Case PenaltySpot
								Case Is > 90
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
								Case Is < 10
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & ", half the distance to the goal "
									End If
							End Select
						Case 0
						Case Else
							Select Case PenaltySpot
								Case Is > (100 - GlobalBritero.PenaltyYards * 2)
									If GlobalBritero.PenltyOn = PenltyOnO Then
										GlobalBritero.PenaltyYards = CType(-Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & "  Half the distance to the goal."
									End If
								Case Is < (GlobalBritero.PenaltyYards * 2)
									If GlobalBritero.PenltyOn = PenltyOnD Then
										GlobalBritero.PenaltyYards = CType(Int((50 - Math.Abs(50 - (GlobalBritero.YardLine - PenaltyQuadrant))) / 2), Short)
										GlobalBritero.PenltyS = GlobalBritero.PenltyS & "  Half the distance to the goal."
									End If
							End Select
					End Select
				End If
			End If
		End If
		If NoFlagAllow = True Then
			GlobalBritero.PenltyS = GlobalBritero.PenltyS & " after the play"
		End If
		' When a safety was recorded, the placement, down and accept/refuse text are all skipped.
		If mDisplaySafety = False Then
			If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
				' PenaltyPlace is the accepted spot and NoPenaltyPlace the declined one, built
				' from the gain saved at the start. If the play itself reached the goal line,
				' PenaltyPlace is forced to 100. Example: home at 30 gaining 12 with a -10 holding
				' gives accepted 20 and declined 42.
				If SpotAfterPlay = True Then
					PenaltyPlace = CType((GlobalBritero.YardLine + GlobalBritero.PenaltyYards + GlobalBritero.YardageGained), Short)
				Else
					PenaltyPlace = CType((GlobalBritero.YardLine + GlobalBritero.PenaltyYards), Short)
				End If
				If (GlobalBritero.YardLine + GlobalBritero.YardageGained) >= 100 Then PenaltyPlace = 100
				NoPenaltyPlace = CType((GlobalBritero.YardLine + GlobalBritero.YardageGainedWithoutPenalty), Short)
			Else
				If SpotAfterPlay = True Then
					PenaltyPlace = CType((GlobalBritero.YardLine - GlobalBritero.PenaltyYards - GlobalBritero.YardageGained), Short)
				Else
					PenaltyPlace = CType((GlobalBritero.YardLine - GlobalBritero.PenaltyYards), Short)
				End If
				' For a visitor offense, 100 likewise means the play crossed the goal at 0, so the
				' same touchdown branch below serves both directions.
				If (GlobalBritero.YardLine - GlobalBritero.YardageGained) <= 0 Then PenaltyPlace = 100
				NoPenaltyPlace = CType((GlobalBritero.YardLine - GlobalBritero.YardageGainedWithoutPenalty), Short)
			End If
			' Each label gives the distance to the nearer goal with the name of the team that owns
			' that half; 100 is the touchdown case.
			Select Case PenaltyPlace
				Case Is < 50
					MidFieldResult = Me.lblHome.Text.Trim & " " & (50 - Math.Abs(50 - PenaltyPlace)).ToString & " yard line"
				Case 50
					MidFieldResult = "midfield"
				Case Is <= 99
					MidFieldResult = Me.lblVisitor.Text.Trim & " " & (50 - Math.Abs(50 - PenaltyPlace)).ToString & " yard line"
				Case 100
					' A foul marked after the play cannot undo the score. Its yardage moves to
					' PenaltyEnforcedKO for the kickoff, and FirstDownNet takes over before the
					' method exits.
					If NoFlagAllow = True Then
						'touchdown if there is no selective decline
						If GlobalBritero.Touchdown = 2 Then
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay + vbCrLf + "Penalty flags are down." & vbCrLf & GlobalBritero.PenltyS & " on " & GlobalBritero.PenltyOn & "." & vbCrLf & "The result of the play is a successful 2-Point conversion!" & vbCrLf & "The penalty will be enforced on the kickoff."
						Else
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay + vbCrLf + "Penalty flags are down." & vbCrLf & GlobalBritero.PenltyS & " on " & GlobalBritero.PenltyOn & "." & vbCrLf & "The result of the play is a touchdown!" & vbCrLf & "The penalty will be enforced on the kickoff."
						End If
						PenaltyEnforcedKO = GlobalBritero.PenaltyYards
						GlobalBritero.PenaltyYards = 0
						GlobalBritero.PenaltyOnPlay = "No"
						GlobalBritero.TimeUsedHuddle = 0
						FirstDownNet()
						Exit Sub
					Else
						' A defensive foul on a scoring play is announced as a touchdown and
						' handed to FirstDownNet. Unlike the branch above, the method then carries
						' on to build the remaining text.
						If GlobalBritero.PenltyOn = PenltyOnD Then
							If GlobalBritero.Touchdown = 2 Then
								GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay + vbCrLf + "Penalty flags are down." & vbCrLf & GlobalBritero.PenltyS & " on " & GlobalBritero.PenltyOn & "." & vbCrLf & "The result of the play is a successful 2-Point conversion!" & vbCrLf
							Else
								GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay + vbCrLf + "Penalty flags are down." & vbCrLf & GlobalBritero.PenltyS & " on " & GlobalBritero.PenltyOn & "." & vbCrLf & "The result of the play is a touchdown!" & vbCrLf
							End If
							GlobalBritero.PenaltyYards = 0
							GlobalBritero.PenaltyOnPlay = "No"
							GlobalBritero.TimeUsedHuddle = 0
							FirstDownNet()
						End If
					End If
			End Select
			' NoPenaltyPlace has no case for 100. A value of 100 or more gets a visitor-side
			' label, but the refuse text reports it as a touchdown or safety instead.
			Select Case NoPenaltyPlace
				Case Is < 50
					NoPenaltyResult = Me.lblHome.Text.Trim & " " & (50 - Math.Abs(50 - NoPenaltyPlace)).ToString & " yard line"
				Case Is > 50
					NoPenaltyResult = Me.lblVisitor.Text.Trim & " " & (50 - Math.Abs(50 - NoPenaltyPlace)).ToString & " yard line"
				Case 50
					NoPenaltyResult = "midfield"
			End Select
			'calculate the down status
			Select Case GlobalBritero.DownInfluence
				Case 0
					If GlobalBritero.YardageGained + GlobalBritero.PenaltyYards >= GlobalBritero.ToGo Then
						NewDown = 1
					Else
						NewDown = GlobalBritero.Down
					End If
					Select Case NewDown
						Case 1
							WhatDown = "1st down"
						Case 2
							WhatDown = "2nd down"
						Case 3
							WhatDown = "3rd down"
						Case 4
							WhatDown = "4th down"
					End Select
				Case 1
					WhatDown = "first down"
				Case 2
					NewDown = GlobalBritero.Down
					Select Case NewDown
						Case 1
							WhatDown = "2nd down"
						Case 2
							WhatDown = "3rd down"
						Case 3
							WhatDown = "4th down"
						Case 4
							If GlobalBritero.OffensiveTeam = Me.lblHome.Text Then
								WhatDown = "1st down for " & Me.lblVisitor.Text
							Else
								WhatDown = "1st down for " & Me.lblHome.Text
							End If
					End Select
			End Select
			' The refuse text uses the saved gain. It is a first down when that gain reached ToGo
			' or on kick plays, otherwise the next down, and delay of game keeps the current down.
			' A 5th down means the ball changes hands.
			If GlobalBritero.YardageGainedWithoutPenalty >= GlobalBritero.ToGo Or GlobalBritero.OFormation = 14 Or GlobalBritero.OFormation = 15 Or GlobalBritero.PlayType = "U" Then
				OldDownText = "1st down"
			Else
				NewDown = GlobalBritero.Down + 1
				If PenaltyNumber = "18" Then NewDown = GlobalBritero.Down
				Select Case NewDown
					Case 1
						OldDownText = "1st down"
					Case 2
						OldDownText = "2nd down"
					Case 3
						OldDownText = "3rd down"
					Case 4
						OldDownText = "4th down"
					Case 5
						If GlobalBritero.OffensiveTeam = Me.lblHome.Text Then
							OldDownText = "1st down for " & Me.lblVisitor.Text
						Else
							OldDownText = "1st down for " & Me.lblHome.Text
						End If
				End Select
			End If
			GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay + vbCrLf & vbCrLf
			' Str puts a leading space before a non-negative number, which supplies the gap after
			' "for".
			GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Penalty on the play.  " & GlobalBritero.PenltyS & " on " & GlobalBritero.PenltyOn & " for " & Str(Math.Abs(GlobalBritero.PenaltyYards)) & " yards."
			If DelayGame = True Then
				GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " The penalty will be automatically accepted and placed at the " & MidFieldResult & "."
			Else
				If PenaltyPlace = 100 Then 'when the penalty and play results in a touchdown
					GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & MidFieldResult
				Else
					GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " If you accept the penalty, the ball will be placed at the " & MidFieldResult & " where it will be " & WhatDown & "."
				End If
			End If
			' The refuse outcome depends on the offense's direction. For the home side a spot of
			' 100 or more is a touchdown and 0 or less a safety; for the visitor the two tests
			' swap.
			If DelayGame = False Then
				If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
					If NoPenaltyPlace >= 100 Then
						If NoFlagAllow = True Then
							'touchdown if there is no selective decline
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "The result of the play is a touchdown!  The penalty will be enforced on the kickoff."
							PenaltyEnforcedKO = GlobalBritero.PenaltyYards
						Else
							If GlobalBritero.Touchdown = 2 Then
								GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "If you refuse the penalty, the play will result in a successful 2-Point conversion!"
							Else
								GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "If you refuse the penalty, the play will result in a touchdown!"
							End If
						End If
					Else
						If NoPenaltyPlace <= 0 Then
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "If you refuse the penalty, the play will result in a safety against you!"
						Else
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " If you refuse the penalty, the ball will be placed at the " & NoPenaltyResult & " where it will be " & OldDownText & "."
						End If
					End If
				Else
					If NoPenaltyPlace <= 0 Then
						If NoFlagAllow = True Then
							'touchdown if there is no selective decline
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "The result of the play is a touchdown!  The penalty will be enforced on the kickoff."
							PenaltyEnforcedKO = GlobalBritero.PenaltyYards
						Else
							If GlobalBritero.Touchdown = 2 Then
								GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "If you refuse the penalty, the play will result in a successful 2-Point conversion!"
							Else
								GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "If you refuse the penalty, the play will result in a touchdown!"
							End If
						End If
					Else
						If NoPenaltyPlace >= 100 Then
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "If you refuse the penalty, the play will result in a safety against you!"
						Else
							GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " If you refuse the penalty, the ball will be placed at the " & NoPenaltyResult & " where it will be " & OldDownText & "."
						End If
					End If
				End If
			End If
		End If
		' Defensive and offensive fouls get different CommandButtonSituation values, unlike the
		' value 1 used by the early exits. If PenltyOn matches neither team label, the value is
		' left unchanged.
		If GlobalBritero.PenltyOn = PenltyOnD Then
			GlobalBritero.CommandButtonSituation = 301
		ElseIf GlobalBritero.PenltyOn = PenltyOnO Then 
			GlobalBritero.CommandButtonSituation = 302
		End If
	End Sub
End Class
