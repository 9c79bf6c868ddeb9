' Prepares the game options form before it is shown. It adjusts the network and coach controls for
' the current game type, then opens the league's random-access options file and corrects
' out-of-range values in each of its first 56 records. Next it reads the team names for both sides
' and fills the team lists from the already open team file, then displays record 1 through
' ShowOptions. It relies on shared state set elsewhere, such as TypeOfGame, HomeTeam, VisitTeam,
' TeamNum and FilePath.
Imports System.Xml
Partial Public Class frmGameOptions
	Inherits System.Windows.Forms.Form

#Region  "Windows Form Designer generated code "
#End Region 

	Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs)
		Me.Close()
	End Sub

	Private Sub frmGameOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		HelpProvider1.HelpNamespace = Windows.Forms.Application.StartupPath & "\help_org.chm"
		' This default is overwritten for resumed internet games once the saved home team is read.
		GameOptionCurrent = HomeTeam

		Dim FF As Short
		' Both internet modes list every address of this host so the user can pick one. They also
		' lock the coach choice to both sides being played.
		If TypeOfGame = "INTERNETNEW" Then
			Dim ipEntry As System.Net.IPHostEntry
			ipEntry = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName)
			cboIPAddress.Items.Clear()
			For FF = 0 To ipEntry.AddressList.GetUpperBound(0)
				cboIPAddress.Items.Add(ipEntry.AddressList.GetValue(FF).ToString)
			Next
			rdoHCoachBud.Enabled = False
			rdoHCoachChuck.Enabled = False
			rdoHCoachTom.Enabled = False
			rdoHCoachJohn.Enabled = False
			rdoHCoachExport.Enabled = False
			rdoHCoachPre.Enabled = False
			rdoVCoachBud.Enabled = False
			rdoVCoachChuck.Enabled = False
			rdoVCoachTom.Enabled = False
			rdoVCoachJohn.Enabled = False
			rdoVCoachExport.Enabled = False
			rdoVCoachPre.Enabled = False
			rdoVCoachOff.Enabled = False
			rdoVCoachDef.Enabled = False
			rdoHCoachOff.Enabled = False
			rdoHCoachDef.Enabled = False
			rdoVCoachBoth.Checked = True
			rdoHCoachBoth.Checked = True
		ElseIf TypeOfGame = "INTERNETRESUME" Then
			Dim hosy As System.Net.IPHostEntry
			hosy = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName)
			cboIPAddress.Items.Clear()
			For FF = 0 To hosy.AddressList.GetUpperBound(0)
				cboIPAddress.Items.Add(hosy.AddressList.GetValue(FF).ToString)
			Next
			rdoHCoachBud.Enabled = False
			rdoHCoachChuck.Enabled = False
			rdoHCoachTom.Enabled = False
			rdoHCoachJohn.Enabled = False
			rdoHCoachExport.Enabled = False
			rdoHCoachPre.Enabled = False
			rdoVCoachBud.Enabled = False
			rdoVCoachChuck.Enabled = False
			rdoVCoachTom.Enabled = False
			rdoVCoachJohn.Enabled = False
			rdoVCoachExport.Enabled = False
			rdoVCoachPre.Enabled = False
			rdoVCoachOff.Enabled = False
			rdoVCoachDef.Enabled = False
			rdoHCoachOff.Enabled = False
			rdoHCoachDef.Enabled = False
			rdoVCoachBoth.Checked = True
			rdoHCoachBoth.Checked = True
			TabPage2.Enabled = False
			TabPage3.Enabled = False
			TabPage4.Enabled = False
			GroupBox1.Enabled = False
			GroupBox2.Enabled = False
			GroupBox3.Enabled = False
			GroupBox4.Enabled = False
			GroupBox5.Enabled = False
			GroupBox8.Enabled = False
			GroupBox9.Enabled = False
			GroupBox10.Enabled = False
			grpVisitor.Enabled = False
			grpHome.Enabled = False
			Dim xmlDocument As New XmlDocument
			xmlDocument.Load(StatsFile)
			' Val followed by Round turns the saved text into a team record number, so "12"
			' becomes 12.
			HomeTeam = System.Math.Round(Val(xmlDocument.SelectSingleNode("/STATSDATA/HOMETEAM").InnerText.Trim))
			VisitTeam = System.Math.Round(Val(xmlDocument.SelectSingleNode("/STATSDATA/VISITTEAM").InnerText.Trim))
			GameOptionCurrent = HomeTeam
		ElseIf TypeOfGame = "AUTO" Or TypeOfGame = "SCHEDULE" Then
			rdoVCoachOff.Enabled = False
			rdoVCoachDef.Enabled = False
			rdoHCoachOff.Enabled = False
			rdoHCoachDef.Enabled = False
			rdoVCoachBoth.Checked = True
			rdoHCoachBoth.Checked = True
		ElseIf TypeOfGame = "SCHED5NEW" Then
			rdoVCoachOff.Enabled = True
			rdoVCoachDef.Enabled = True
			rdoHCoachOff.Enabled = True
			rdoHCoachDef.Enabled = True
			rdoVCoachBoth.Checked = True
			rdoHCoachBoth.Checked = True
		End If
		Dim lngRecordNumber As Short
		Try
			' A nonzero handle counts as open, so it is closed before being reused.
			If GameOptionNum Then FileClose(GameOptionNum)
			' Any other league number leaves GameOptionFile unchanged from before.
			Select Case LeagueCurrentRecord
				Case 1
					GameOptionFile = FilePath & "GAMEOPTS1.DAT"
				Case 2
					GameOptionFile = FilePath & "GAMEOPTS2.DAT"
				Case 3
					GameOptionFile = FilePath & "GAMEOPTS3.DAT"
				Case 4
					GameOptionFile = FilePath & "GAMEOPTS4.DAT"
				Case 5
					GameOptionFile = FilePath & "GAMEOPTS5.DAT"
			End Select
			GameOptionNum = FreeFile()
			GameOptionLen = Len(GameOption)
			' The record length equals the structure size, so record n holds exactly one
			' GameOption.
			FileOpen(CInt(GameOptionNum), GameOptionFile, OpenMode.Random, , , GameOptionLen)
			' A file under 5 bytes is treated as new and is seeded with the current GameOption as
			' record 1.
			If FileLen(GameOptionFile) < 5 Then
				FilePut(GameOptionNum, GameOption, 1)
			End If
			For lngRecordNumber = 1 To 56
				FileGet(GameOptionNum, GameOption, lngRecordNumber)
				' An overtime value outside 1 to 15 takes the season default. For example, season
				' "1990" gives 15, "2020" gives 10 and "1960" gives 0.
				If GameOption.TimeQuarterOT < 1 Or GameOption.TimeQuarterOT > 15 Then
					Select Case CDbl(Val(LeagueBritero.League.Season))
						Case Is < 1974
							GameOption.TimeQuarterOT = 0
						Case Is >= 2017
							GameOption.TimeQuarterOT = 10
						Case Else
							GameOption.TimeQuarterOT = 15
					End Select
				End If
				If GameOption.TouchbackKickoff < 1 Or GameOption.TouchbackKickoff > 50 Then
					GameOption.TouchbackKickoff = 20
				End If
				If GameOption.TouchbackPunt < 1 Or GameOption.TouchbackPunt > 50 Then
					GameOption.TouchbackPunt = 20
				End If
				If GameOption.TouchbackOther < 1 Or GameOption.TouchbackOther > 50 Then
					GameOption.TouchbackOther = 20
				End If
				' An out-of-range reducer is reset to 0, which lies outside the accepted 1 to 100
				' range.
				If GameOption.InjuryReducer < 1 Or GameOption.InjuryReducer > 100 Then
					GameOption.InjuryReducer = 0
				End If
				' Every record is written back, whether or not it was changed.
				FilePut(GameOptionNum, GameOption, lngRecordNumber)
			Next lngRecordNumber
			' Record 1 is left loaded for ShowOptions.
			FileGet(GameOptionNum, GameOption, 1)
		Catch
			' Any open or read failure stops the load before team names and lists are filled.
			MsgBox("Program was unable to locate or open " & GameOptionFile,,)
			Exit Sub
		End Try

		' Team numbers are record positions in the team file.
		FileGet(TeamNum, Team, VisitTeam)
		VisitTeamName = Team.TeamName.Trim
		VisitTeamInitials = Team.TeamInitials.Trim

		grpVisitor.Text = VisitTeamName & " Coach"
		rdoVCoachPre.Text = "Hired Coach (specifically for " & VisitTeamInitials & ")"

		FileGet(TeamNum, Team, HomeTeam)
		HomeTeamName = Team.TeamName.Trim
		HomeTeamInitials = Team.TeamInitials.Trim

		grpHome.Text = HomeTeamName & " Coach"
		rdoHCoachPre.Text = "Hired Coach (specifically for " & HomeTeamInitials & ")"

		'put team names in teams tab checklist
		For lngRecordNumber = 1 To 56
			' The combo box gets the untrimmed name, while the checklist gets the trimmed one.
			FileGet(TeamNum, Team, lngRecordNumber)
			cboSwitch.Items.Add(Team.TeamName)
			lstTeams.Items.Add(Team.TeamName.Trim)
		Next lngRecordNumber

		' The home team is reread because the loop left record 56 in Team.
		FileGet(TeamNum, Team, HomeTeam)
		tbTxtTeam.Text = Team.TeamInitials
		ShowOptions()

	End Sub

End Class
