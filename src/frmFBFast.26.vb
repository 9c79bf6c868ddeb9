Option Strict Off
Option Explicit On

Imports RalroRa.TeamBritero
Imports RalroRa.StatsBritero
Imports RalroRa.GameOptionsBritero
Imports RalroRa.ScheduleNewBritero

Imports System.Xml 'eventually remove and add to Global

Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form

	Public Sub BeginGameSettings()
		xmlStats.Load(StatsBritero.StatsFile)
		xmlZones.Load(Application.StartupPath & "\zones.xml")

		' The coach files must be loaded before the coach arrays are built from them.
		xmlHCoach.Load(GlobalBritero.HCoachFile)
		xmlVCoach.Load(GlobalBritero.VCoachFile)
		SetDefCoachArrays()
		SetOffCoachArrays()
		SetPlayerID()
		StatsClear()
		GlobalBritero.Passer = 0
		GlobalBritero.Carrier = 0
		GlobalBritero.PassYards = 0
		GlobalBritero.RushYards = 0
		GlobalBritero.ReturnYards = 0
		GlobalBritero.IntendedReceiver = 0
		GlobalBritero.Quarter = 1
		' Val gives 0 for a blank or non-numeric value, so the quarter would start with no time
		' left.
		GlobalBritero.TimeRemaining = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/TIMEQUARTER").InnerText.Trim)
		PreviousTimeRemaining = GlobalBritero.TimeRemaining
		PlayClock = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PLAYCLOCK").InnerText.Trim)

		GlobalBritero.ToGo = 10
		GlobalBritero.Down = 1
		StatsCurrentRecord = 1
		GlobalBritero.EndOfGameMarker = "No"
		PenaltyNumber = "None"
		'set score and time and quarter intial
		lblVQ1Score.Text = "0"
		lblHQ1Score.Text = "0"
		lblVQ2Score.Text = "0"
		lblHQ2Score.Text = "0"
		lblVQ3Score.Text = "0"
		lblHQ3Score.Text = "0"
		lblVQ4Score.Text = "0"
		lblHQ4Score.Text = "0"
		lblVQ5Score.Text = "0"
		lblHQ5Score.Text = "0"
		lblSpeedSetting.Text = "Normal"
		pb1.Value = 0
		pb2.Value = 0
		pb3.Value = 0
		pb4.Value = 0
		pb5.Value = 0
		GlobalBritero.DFormation = 12 'to be overwriting by Formation box
		GlobalBritero.DPackage = 13  'to be overwriting by Formation box
		GlobalBritero.OFormation = 14 'to be overwriting by Formation box
		GlobalBritero.OPackage = 11  'to be overwriting by Formation box
		GlobalBritero.VTimeouts = 3
		GlobalBritero.HTimeouts = 3
		GlobalBritero.CommandButtonSituation = 101
		WeirdPlayPBP = ""
		PenaltyEnforcedKO = 0
		UseBeginS = True
		SetWeather()
		ScoreBoard()
		' Team names are read from the labels that SetScheduleGame filled in.
		GlobalBritero.HomeTeamName = lblHome.Text.Trim
		GlobalBritero.VisitTeamName = lblVisitor.Text.Trim

		Dim curPlayer As String
		curPlayer = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYERSTATUS").InnerText.Trim
		' PLAYERSTATUS holds one character per player; past the end of the string Mid gives "" for
		' the rest of the 200 slots.
		For loop1 As Short = 1 To 200
			GlobalBritero.PlayerStatus(loop1) = Mid(curPlayer, loop1, 1)
		Next

		' Each team must hold at least 100 PLAYERNUMBER nodes, or SelectSingleNode returns Nothing
		' and reading InnerText throws.
		For loop1 As Short = 1 To 100
			GlobalBritero.VisitNumber(loop1) = xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLAYERS/PLAYERNUMBER[" & loop1 & "]").InnerText.Trim
			GlobalBritero.HomeNumber(loop1) = xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PLAYERS/PLAYERNUMBER[" & loop1 & "]").InnerText.Trim
			GlobalBritero.VisitCarries(loop1) = 0
			GlobalBritero.HomeCarries(loop1) = 0
			GlobalBritero.VInTheGame(loop1) = 0
			GlobalBritero.HInTheGame(loop1) = 0
		Next

	End Sub
	Private Sub frmFBFast_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Dim frmGameOptions As New frmGameOptions()

		Randomize()
		HelpProvider1.HelpNamespace = Application.StartupPath & "\help_org.chm"

		frmGameOptions.ShowDialog()

		' The options dialog sets CANCEL when the user backs out, and the form closes without
		' loading anything.
		If GlobalBritero.TypeOfGame = "CANCEL" Then
			Close()
			Exit Sub
		End If

		btnCancel.Visible = True

		' Platoons are loaded before BeginGameSettings and before the offense and defense are set
		' up.
		xmlPlatoon.Load(Application.StartupPath & "\Platoons.xml")

		BeginGameSettings()
		StatsClear()

		Me.Text = Me.Text & " Version " & Application.ProductVersion
		ScoreBoard()

		InitialzDefense()
		InitialzOffense()

		' This replaces the 101 set in BeginGameSettings, so the start button sees the pre-game
		' state.
		GlobalBritero.CommandButtonSituation = 1000
		btnStart.Visible = True


	End Sub

	Public Sub StatsClear()
		StatsBritero.Stats.STBallCarrier = ""
		StatsBritero.Stats.STReceiver = ""
		StatsBritero.Stats.STPunter = ""
		StatsBritero.Stats.STKicker = ""
		StatsBritero.Stats.STPasser = ""
		StatsBritero.Stats.STReturner = ""
		StatsBritero.Stats.STKOReturner = ""
		StatsBritero.Stats.STPTReturner = ""
		StatsBritero.Stats.STRunResult = ""
		StatsBritero.Stats.STPassResult = ""
		StatsBritero.Stats.STSackResult = ""
		StatsBritero.Stats.STTurnoverResult = ""
		StatsBritero.Stats.STPenaltyResult = ""
		StatsBritero.Stats.STFGResult = ""
		StatsBritero.Stats.STPuntResult = ""
		StatsBritero.Stats.STReturnResult = ""
		StatsBritero.Stats.STKOReturnResult = ""
		StatsBritero.Stats.STPTReturnResult = ""
		StatsBritero.Stats.STFirstDownTouchDown = ""
		StatsBritero.Stats.STMatchupOffense = ""
		StatsBritero.Stats.STMatchupDefense = ""
		StatsBritero.Stats.STMatchupWinner = ""
	End Sub

	Public Sub SetScheduleGame()

		Dim GameCode As String
		GameCode = ""
		'figure out which game should be set up
		Dim VTeam As String
		Dim HTeam As String
		VTeam = ""
		HTeam = ""
        GlobalBritero.VisitTeam = 0
        GlobalBritero.HomeTeam = 0
		' Each of the 425 records is one date, holding up to 50 games checked in order by J.
		For I As Short = 1 To 425
			FileGet(SchedNewNum, SchedNew, I)
			'this reads data from SGamesNew.dat which is a sequential file and it's arrangemnt for this purpose.
			'see fileoptions for detials

			If SchedNew.ThisDate <= SchedNew.PlayThrough Then 'SchedNew.Playthrpu is always one date before the first day games should be scheduled
				Dim J As Short = 0
				Do
					J = J + 1 'J initially is set equal to 0 but on each cycle through it increments by one so by the time in the filealoop it has gone through the day sequentially one game at a time - see next statement then exit For
					If SchedNew.PlayIt(J) = 1 Then
						Do
							GlobalBritero.VisitTeam = SchedNew.Visitor(J)
                            ' When the team number is zero the read is skipped and TeamBritero.Team
                            ' still holds the last record read, so VTeam takes that team's
                            ' initials.
                            If GlobalBritero.VisitTeam <> 0 Then 'Visit keeps repeating unless it is set to "" wnd hsi is beucase the last team when it is how it is in "" or Nothing doesn't seem to exist like in other copies of this module.  
                                'Get caught in an endless $loop when J resets to zero and there is no team there it stays equal to the last team.  it doesn not seem to reset to "" ot null or to nothing
                                FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.VisitTeam)
                            End If
							VTeam = TeamBritero.Team.TeamInitials.Trim
							GlobalBritero.HomeTeam = SchedNew.Home(J)
                            If GlobalBritero.HomeTeam <> 0 Then
                                FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.HomeTeam)
                            End If
							HTeam = TeamBritero.Team.TeamInitials.Trim
							' Each pass adds an "A" to GameCode, so the names tried are VTeamHTeam
							' plus the game code, then that with "A", "AA" and so on; the first
							' name that fails to load is the one kept.
							StatsBritero.StatsFile = GlobalBritero.FilePath & "Games\" & VTeam & HTeam & SchedNew.GameCode(J).ToString & GameCode & ".XGS"
							Try
								xmlStats.Load(StatsBritero.StatsFile)
								GameCode = GameCode & "A"
							Catch
								Exit Do
							End Try
						Loop

						SchedNew.PlayIt(J) = 0 'set play it to zero
						GameOptionsBritero.GameOption.Month = SchedNew.ThisDate.Month
						lblGameNumber.Text = SchedNew.ThisDate.Month.ToString & "/" & SchedNew.ThisDate.Day.ToString & "/" & SchedNew.ThisDate.Year.ToString & "  " & "Game " & J.ToString
						FilePut(SchedNewNum, SchedNew, I)
						' Only the first playable game found in the schedule is set up per call.
						Exit For
					End If
				Loop Until J = 50
			End If
		Next

		' If no playable game was found both teams stay zero and the team labels keep their old
		' text.
		If GlobalBritero.VisitTeam <> 0 And GlobalBritero.HomeTeam <> 0 Then
			FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.VisitTeam)
			lblVisitor.Text = TeamBritero.Team.TeamName
			FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.HomeTeam)
			lblHome.Text = TeamBritero.Team.TeamName
		End If

	End Sub

	Public Function AddZero(ByVal t As Short) As String
		Dim result As String
		' For example 7 gives "07" and 12 gives "12".
		If t < 10 Then
			result = "0" & t.ToString
		Else
			result = t.ToString
		End If
		Return result
	End Function
End Class
