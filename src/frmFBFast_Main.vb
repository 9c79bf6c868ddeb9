' Resolves a flagged play into its net result and then moves the game to its next step; the kick
' and stats-menu handlers sit alongside. BtnPenalty and BtnPenalty2 pick accept or decline by
' setting rdoYes and rdoNo from yardage, down and field position, append that choice to the
' play-by-play and pass it to PenltyNet2. PenltyNet2 applies the choice to the shared
' GlobalBritero, PlayBritero and StatsBritero state, runs FirstDownNet and ScoreBoard, then uses
' the Touchdown code to switch possession and set CommandButtonSituation. KickPAT reads the same
' radio buttons to choose between a plain result and a kick setup, and all three then store state
' with SaveGameSettings.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' X is the accept decision; it is passed ByVal, so any forcing done here stays inside this
	''' method. Encouraged names the team opposite PenltyOn and is the side quoted in the accepted
	''' and refused text.
	''' </summary>
	Public Sub PenltyNet2(ByVal X As Boolean)
		Dim Encouraged As String
		Dim Accepted As Boolean
		Dim OpponentTeam As String
		Dim TeamPossession As String
		
		' Possession comes from whichever scoreboard label matches OffensiveTeam; any non-match,
		' including a blank OffensiveTeam, makes the visitor the team in possession.
		If GlobalBritero.OffensiveTeam = lblHome.Text.Trim() Then
			TeamPossession = CStr(lblHome.Text)
			OpponentTeam = CStr(lblVisitor.Text)
		Else
			TeamPossession = CStr(lblVisitor.Text)
			OpponentTeam = CStr(lblHome.Text)
		End If
		
		If GlobalBritero.PenltyOn = lblHome.Text.Trim() Then
			Encouraged = lblVisitor.Text.Trim()
		End If
		If GlobalBritero.PenltyOn = lblVisitor.Text.Trim() Then
			Encouraged = lblHome.Text.Trim()
		End If
		Accepted = False
		' Penalty against the side not in possession.
		If GlobalBritero.PenltyOn = OpponentTeam Then
			If Accepted Then X = True
			If X Then
				' For penalties 20, 17 and 39 the play itself is wiped: PlayCurrentRecord becomes
				' 998 and the gain for the play's type is zeroed (pass types S, M, L or run types
				' R, D); 20 and 39 also zero YardageGained below.
				Select Case PenaltyNumber
					Case "20", "17", "39"
						PlayBritero.PlayCurrentRecord = 998
						If GlobalBritero.PlayType = "S" Or GlobalBritero.PlayType = "M" Or GlobalBritero.PlayType = "L" Then GlobalBritero.PassYards = 0
						If GlobalBritero.PlayType = "R" Or GlobalBritero.PlayType = "D" Then GlobalBritero.RushYards = 0
				End Select
				' Str of Abs(Val(...)) prints the distance unsigned, so a penalty stored as -15
				' reads as 15 yards.
				GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & " Accepted by " & Encouraged & " for " & Str(System.Math.Abs(Val(GlobalBritero.PenaltyYards))) & " yards."
				If PenaltyNumber = "20" Then GlobalBritero.YardageGained = 0
				If PenaltyNumber = "39" Then GlobalBritero.YardageGained = 0
			Else
				' Refusal Declined Penalty by Defense.  i.e.  hand it to them!
				GlobalBritero.YardageGained = GlobalBritero.YardageGained
				' Only formation 14 reverts to the pre-penalty gain; other formations keep
				' YardageGained as it stands.
				If GlobalBritero.OFormation = 14 Then GlobalBritero.YardageGained = GlobalBritero.YardageGainedWithoutPenalty
				GlobalBritero.DownInfluence = 2
				If GlobalBritero.OFormation = 14 Or GlobalBritero.OFormation = 15 Or GlobalBritero.PlayType = "U" Then GlobalBritero.DownInfluence = 0
				GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & " Refused by " & Encouraged & "."
				' Clearing PenaltyYards, PenaltyOnPlay and PenaltyNumber marks the play as
				' penalty-free, which the Touchdown 1 spot and the Case Else branch later test.
				GlobalBritero.PenaltyYards = 0
				GlobalBritero.PenaltyOnPlay = "No"
				PenaltyNumber = "None"
				' STATS Update the Yards Gained
				Select Case GlobalBritero.PlayType
					Case "R"
					Case "S", "M", "L"
					Case "U"
						StatsBritero.Stats.STPTReturnResult = CStr(GlobalBritero.YardageGained)
					Case "K"
						StatsBritero.Stats.STKOReturnResult = CStr(GlobalBritero.YardageGained)
				End Select
			End If
		ElseIf GlobalBritero.PenltyOn = TeamPossession Then
			If Accepted Then
				X = True
			Else
				' Penalties 15 and 18 are forced to acceptance even when X arrives False; for any
				' other number the play-by-play is shown at once.
				If Not PenaltyNumber = "15" And Not PenaltyNumber = "18" Then
					lblResult.Text = GlobalBritero.PlayByPlay
					GlobalBritero.OldPlayByPlay = GlobalBritero.PlayByPlay
					lblResult.Visible = True
				Else
					X = True
				End If
			End If
			If X Then
				' calculate yards with penalty, then net play
				Select Case PenaltyNumber
					' Penalties 19 and 16 cancel the gain: rushing yards are always zeroed, but
					' the PlayCurrentRecord reset and the passing-yards zeroing happen only when
					' RunbackPenalty is False.
					Case "19", "16"
						If RunbackPenalty = False Then PlayBritero.PlayCurrentRecord = 998
						Select Case GlobalBritero.PlayType
							Case "R", "D" : GlobalBritero.RushYards = 0
							Case "S", "M", "L" : If RunbackPenalty = False Then GlobalBritero.PassYards = 0
							Case Else
						End Select
				End Select
				GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & " Accepted by " & Encouraged & " for " & Str(System.Math.Abs(Val(GlobalBritero.PenaltyYards))) & " yards."
			Else
				' Refusal Declined Penalty by Offense.  i.e.  what they gained!
				GlobalBritero.YardageGained = GlobalBritero.YardageGainedWithoutPenalty
				' On a turnover the return yardage is the pre-penalty gain.
				If GlobalBritero.Turnover = 1 Then GlobalBritero.ReturnYards = GlobalBritero.YardageGained
				' STATS Update the Yards Gained
				Select Case GlobalBritero.PlayType
					Case "R"
					Case "S", "M", "L"
					Case "U"
						StatsBritero.Stats.STPTReturnResult = CStr(GlobalBritero.YardageGained)
						GlobalBritero.ReturnYards = GlobalBritero.YardageGained
						GlobalBritero.PTReturnResult = CStr(GlobalBritero.ReturnYards)
					Case "K"
						StatsBritero.Stats.STKOReturnResult = CStr(GlobalBritero.YardageGained)
						GlobalBritero.ReturnYards = GlobalBritero.YardageGained
						GlobalBritero.KOReturnResult = GlobalBritero.ReturnYards
				End Select
				' After a refusal DownInfluence ends as 2 unless it was 0 with penalty 15 or 18,
				' or the formation and punt test below sets it to 0.
				Select Case GlobalBritero.DownInfluence
					Case 0
						If PenaltyNumber = "15" Or PenaltyNumber = "18" Then
							GlobalBritero.DownInfluence = 0
						Else
							GlobalBritero.DownInfluence = 2
						End If
					Case Else 
						GlobalBritero.DownInfluence = 2
				End Select
				If GlobalBritero.OFormation = 14 Or GlobalBritero.OFormation = 15 Or GlobalBritero.PlayType = "U" Then GlobalBritero.DownInfluence = 0
				GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & " Refused by " & Encouraged & "."
				GlobalBritero.PenaltyYards = 0
				GlobalBritero.PenaltyOnPlay = "No"
				PenaltyNumber = "None"
			End If
		End If
		' Wrap-up shared by every path: formation 14 resets lineups, FirstDownNet and ScoreBoard
		' use the settled yardage, and PenltyOn is cleared so the next play starts without a flag.
		If GlobalBritero.OFormation = 14 Then StartingPlatoons()
		GlobalBritero.TimeUsedHuddle = 0
		FirstDownNet()
		ScoreBoard()
		GlobalBritero.ExtraPlayByPlay = ""
		GlobalBritero.InjuryDescription = ""
		GlobalBritero.PenltyOn = ""
		lblResult.Visible = True
		' A turnover hands the ball over at first and ten.
		If GlobalBritero.Turnover = 1 Then
			GlobalBritero.Down = 1
			GlobalBritero.ToGo = 10
			lblSpeedSetting.Text = "Normal"
		End If
		lblResult.Text = GlobalBritero.PlayByPlay
		GlobalBritero.OldPlayByPlay = GlobalBritero.PlayByPlay
		' Touchdown 0 is a normal play and skips stats keeping; nonzero codes are handled below.
		If GlobalBritero.Touchdown = 0 Then GoTo NoStatsKeeping
		' Code 5 skips StatsKeeper2 and the reset; every other nonzero code records stats and sets
		' first down.
		If GlobalBritero.Touchdown <> 5 Then
			GlobalBritero.Down = 1
			StatsKeeper2()
			GlobalBritero.PlayByPlay = ""
			GlobalBritero.BeginS = ""
			GlobalBritero.YardageGained = 0
		End If
		
		' Codes as handled here: 1 sets the try spot, 2 settles possession, 3 and 10 swap
		' possession, 5 is reset to 0, and any other value swaps possession and becomes 3 unless a
		' penalty is still on the play.
		Select Case GlobalBritero.Touchdown
			Case 1
				' have touchdown for home, ball goes near the goal line for the PAT
				' check where defense has penalty where defense is on 2 yard line
				If GlobalBritero.PenaltyOnPlay <> "Yes" Then
					If GlobalBritero.OffensiveTeam = lblHome.Text.Trim() Then
						GlobalBritero.YardLine = 98
						GlobalBritero.OldYardLine = 98
						GlobalBritero.ToGo = 2
					Else
						GlobalBritero.YardLine = 2
						GlobalBritero.OldYardLine = 2
						GlobalBritero.ToGo = 2
					End If
				End If
				GlobalBritero.TimeUsedHuddle = 0
				GlobalBritero.CommandButtonSituation = 400
				Exit Sub
			' X False swaps OffensiveTeam and selects situation 100; X True keeps possession and
			' selects 400.
			Case 2
				'have touchdown for visitor
				If X = False Then
					If GlobalBritero.OffensiveTeam = lblHome.Text.Trim() Then
						GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim()
					Else
						GlobalBritero.OffensiveTeam = lblHome.Text.Trim()
					End If
					GlobalBritero.CommandButtonSituation = 100
				Else
					GlobalBritero.CommandButtonSituation = 400
				End If
				GlobalBritero.TimeUsed = 0
				GlobalBritero.TimeUsedHuddle = 0
				Exit Sub
			Case 3
				'safety for offensive team
				If GlobalBritero.OffensiveTeam = lblHome.Text.Trim() Then
					GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim()
				Else
					GlobalBritero.OffensiveTeam = lblHome.Text.Trim()
				End If
				' Falls through to ScoreBoard and the clock step with situation 1.
				GlobalBritero.TimeUsedHuddle = 0
				GlobalBritero.CommandButtonSituation = 1
			Case 5
				GlobalBritero.PlayByPlay = ""
				GlobalBritero.BeginS = ""
				GlobalBritero.YardageGained = 0
				GlobalBritero.PenaltyOnPlay = "No"
				PenaltyNumber = "None"
				GlobalBritero.Touchdown = 0
				GlobalBritero.TimeUsedHuddle = 0
			Case 10
				'safety after kickoff
				If GlobalBritero.OffensiveTeam = lblHome.Text.Trim() Then
					GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim()
				Else
					GlobalBritero.OffensiveTeam = lblHome.Text.Trim()
				End If
				GlobalBritero.BeginS = ""
				GlobalBritero.YardageGained = 0
				GlobalBritero.PenaltyOnPlay = "No"
				PenaltyNumber = "None"
				' Exits before the clock step, so TimeUsed and Turnover are left as they are.
				GlobalBritero.CommandButtonSituation = 100
				GlobalBritero.SafetyKO = "True"
				GlobalBritero.TimeUsedHuddle = 0
				Exit Sub
			' A remaining penalty keeps possession and selects 400; otherwise possession swaps and
			' Touchdown is rewritten to 3.
			Case Else
				If GlobalBritero.PenaltyOnPlay = "Yes" Then
					GlobalBritero.TimeUsed = 0
					GlobalBritero.TimeUsedHuddle = 0
					GlobalBritero.CommandButtonSituation = 400
					Exit Sub
				Else
					If GlobalBritero.OffensiveTeam = lblHome.Text Then
						GlobalBritero.OffensiveTeam = lblVisitor.Text
					Else
						GlobalBritero.OffensiveTeam = lblHome.Text
					End If
					GlobalBritero.TimeUsed = 0
					GlobalBritero.TimeUsedHuddle = 0
					GlobalBritero.Touchdown = 3 '- Interception
					GlobalBritero.CommandButtonSituation = 1
				End If
		End Select
		ScoreBoard()
		GoTo TimeClock1
NoStatsKeeping: 
		' Normal-play path: situation becomes 1 unless it is already 100 through 103 or 999.
		If GlobalBritero.CommandButtonSituation <> 100 And GlobalBritero.CommandButtonSituation <> 101 And GlobalBritero.CommandButtonSituation <> 102 And GlobalBritero.CommandButtonSituation <> 103 And GlobalBritero.CommandButtonSituation <> 999 Then GlobalBritero.CommandButtonSituation = 1
		' After a kickoff (K) the play-by-play and gain are kept; other play types clear them.
		If GlobalBritero.PlayType <> "K" Then
			GlobalBritero.PlayByPlay = ""
			GlobalBritero.BeginS = ""
			GlobalBritero.InjuryDescription = ""
			GlobalBritero.YardageGained = 0
		End If
		GlobalBritero.PenaltyOnPlay = "No"
		PenaltyNumber = "None"
		' Time charged is halved with truncation when over 1, e.g. 7 becomes 3; 0 and 1 are kept.
		If GlobalBritero.TimeUsed <= 1 Then
			GlobalBritero.TimeUsed = GlobalBritero.TimeUsed
		Else
			GlobalBritero.TimeUsed = Int(GlobalBritero.TimeUsed / 2)
		End If
		Exit Sub
TimeClock1: 
		If GlobalBritero.TimeUsed <= 1 Then
			GlobalBritero.TimeUsed = GlobalBritero.TimeUsed
		Else
			GlobalBritero.TimeUsed = Int(GlobalBritero.TimeUsed / 2)
		End If
		' Unlike the normal-play path, 100 and 101 are overwritten here; only 102, 103 and 999
		' survive, and Turnover is cleared only on this path.
		If GlobalBritero.CommandButtonSituation <> 102 And GlobalBritero.CommandButtonSituation <> 103 And GlobalBritero.CommandButtonSituation <> 999 Then GlobalBritero.CommandButtonSituation = 1
		GlobalBritero.Turnover = 0
	End Sub
	''' <summary>
	''' The automatic choice is made only when both rdoYes and rdoNo are visible and the gain
	''' without the penalty exceeds PenaltyYards; otherwise acceptance stands.
	''' </summary>
	Public Sub BtnPenalty(ByVal tackon As Boolean)
		Dim X As Boolean
		GlobalBritero.PlayType = GlobalBritero.PlayType
		rdoYes.Checked = True
		' is penalty yard > than rush/pass yards
		If rdoYes.Visible = True And rdoNo.Visible = True Then
			If GlobalBritero.YardageGainedWithoutPenalty > GlobalBritero.PenaltyYards Then
				' Example: ToGo 10, gain 12, penalty 5 gives decline, since the play already made
				' the line; a gain of 8 gives accept.
				If GlobalBritero.YardageGainedWithoutPenalty >= GlobalBritero.ToGo Then
					rdoNo.Checked = True
				End If
				If GlobalBritero.YardageGainedWithoutPenalty < GlobalBritero.ToGo Then
					rdoYes.Checked = True
				End If
				' With tackon, a decline is reversed when the penalty added to YardageGained beats
				' the raw gain, e.g. 12 + 5 = 17 > 12.
				If tackon = True And rdoNo.Checked = True And GlobalBritero.YardageGained + GlobalBritero.PenaltyYards > GlobalBritero.YardageGainedWithoutPenalty Then
					rdoYes.Checked = True
					rdoNo.Checked = False
				End If
			End If
		End If
		If rdoYes.Checked = True Then GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & vbNewLine & "Penalty is accepted."
		If rdoNo.Checked = True Then GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & vbNewLine & "Penalty is declined."
		
		' rdoNo is tested last, so it decides X if both buttons read checked.
		If rdoYes.Checked = True Then X = True
		If rdoNo.Checked = True Then X = False
		
		StatsBritero.Stats.STPossession = GlobalBritero.OffensiveTeam
		PenltyNet2(X)
		' A play without a score returns to situation 1 unless it is already 100, 101 or 999.
		If GlobalBritero.Touchdown = 0 And GlobalBritero.CommandButtonSituation <> 100 And GlobalBritero.CommandButtonSituation <> 101 And GlobalBritero.CommandButtonSituation <> 999 Then GlobalBritero.CommandButtonSituation = 1
		
		SaveGameSettings()
	End Sub
	''' <summary>
	''' Decides for a penalty on the defense, each test below overriding the earlier ones, then
	''' hands the choice to PenltyNet2.
	''' </summary>
	Public Sub BtnPenalty2()
		Dim X As Boolean
		' Penalty against defensive team
		GlobalBritero.PlayType = GlobalBritero.PlayType
		rdoYes.Checked = True
		If GlobalBritero.YardageGainedWithoutPenalty < 0 Then
			rdoNo.Checked = True
		End If
		
		If GlobalBritero.OffensiveTeam = lblHome.Text.Trim() Then
			' The home offense moves toward higher yard lines, so reaching 70 or beyond, e.g. 60 +
			' 12 = 72, means accept; the visitor moves toward lower lines, so 30 or below.
			If (GlobalBritero.YardLine + GlobalBritero.YardageGainedWithoutPenalty) >= 70 Then
				rdoYes.Checked = True
			End If
		Else
			If (GlobalBritero.YardLine - GlobalBritero.YardageGainedWithoutPenalty) <= 30 Then
				rdoYes.Checked = True
			End If
		End If
		' addition for Down and Distance plays
		If (GlobalBritero.Down >= 3 And GlobalBritero.YardageGainedWithoutPenalty < GlobalBritero.ToGo) And GlobalBritero.Turnover <> 1 Then
			rdoNo.Checked = True
		End If
		
		' Penalties 15 and 18 are always accepted, as the final override.
		If PenaltyNumber = "15" Or PenaltyNumber = "18" Then 'Touchbacks
			rdoYes.Checked = True
		End If
		
		If rdoYes.Checked = True Then GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & vbNewLine & "Penalty is accepted."
		If rdoNo.Checked = True Then GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbNewLine & vbNewLine & "Penalty is declined."
		
		If rdoYes.Checked = True Then X = True
		If rdoNo.Checked = True Then X = False
		
		StatsBritero.Stats.STPossession = GlobalBritero.OffensiveTeam
		PenltyNet2(X)
		If GlobalBritero.Touchdown = 0 And GlobalBritero.CommandButtonSituation <> 100 And GlobalBritero.CommandButtonSituation <> 101 And GlobalBritero.CommandButtonSituation <> 999 Then GlobalBritero.CommandButtonSituation = 1
		SaveGameSettings()
	End Sub
	''' <summary>
	''' rdoNo sets Touchdown 2 and returns to situation 1; otherwise the next play is set up as a
	''' kick (type F, formation 15) at situation 402.
	''' </summary>
	Public Sub KickPAT()
		GlobalBritero.TimeUsed = 0
		GlobalBritero.TimeUsedTotal = 0
		GlobalBritero.TimeUsedHuddle = 0
		If rdoNo.Checked = True Then
			GlobalBritero.Touchdown = 2
			GlobalBritero.PenaltyOnPlay = "No"
			GlobalBritero.CommandButtonSituation = 1
		Else
			GlobalBritero.Touchdown = 4
			GlobalBritero.OPackage = 15
			GlobalBritero.OFormation = 15
			PlayBritero.PlayCurrentRecord = 315
			InitialzOffense()
			' The TWOPOINT option read from xmlStats as YES15 moves the spot to 15 yards from the
			' goal (85 or 15) and uses column and rating B; any other value uses A and leaves the
			' yard line unchanged.
			If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TWOPOINT").InnerText.Trim() = "YES15" Then
				If GlobalBritero.OffensiveTeam = lblHome.Text.Trim() Then
					GlobalBritero.YardLine = 85
				Else
					GlobalBritero.YardLine = 15
				End If
				GlobalBritero.WinningColumn = "B"
				GlobalBritero.OffRating = "B"
			Else
				GlobalBritero.WinningColumn = "A"
				GlobalBritero.OffRating = "A"
			End If
			GlobalBritero.PlayType = "F"
			InitialzDefense()
			GlobalBritero.CommandButtonSituation = 402
		End If
		' All three radio buttons are cleared so the next prompt starts without a selection.
		rdoYes.Checked = False
		rdoNo.Checked = False
		rdoYesNo3.Checked = False
		SaveGameSettings()
		GlobalBritero.OldPlayByPlay = ""
		GlobalBritero.PlayByPlay = ""
	End Sub
	''' <summary>
	''' Runs the play through Gamer with GameCounter set to 1 and shows the resulting play-by-play.
	''' </summary>
	Public Sub KickFG()
		GlobalBritero.PlayType = "F"
		GlobalBritero.GameCounter = 1
		Gamer()
		lblResult.Text = GlobalBritero.PlayByPlay
	End Sub
	''' <summary>
	''' Same flow as KickFG with play type U.
	''' </summary>
	Public Sub Punt()
		GlobalBritero.PlayType = "U"
		GlobalBritero.GameCounter = 1
		Gamer()
		lblResult.Text = GlobalBritero.PlayByPlay
	End Sub

	Private Sub mnuStats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStats.Click
		'Stats display page
		Dim pComp As New frmStatsDisplayGame
		' Shown modally, so the game form waits until the stats form closes.
		pComp.ShowDialog()
	End Sub
End Class
