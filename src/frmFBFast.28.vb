' Finds a player's slot in the visiting or home block of PlayerList, and fills the player ID and
' position arrays from the stats XML.
Option Strict Off
Option Explicit On

Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form

	Function PlatoonMan(ByVal p As Short, ByVal i As Short) As Short
		Dim tPlatoonRec As TeamBritero.NTeamInfo
		
		If i = 1 Then
			FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.VisitTeam)
		Else
			FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.HomeTeam)
		End If
		
		' Searches slots 0–100 for the visitors and 100–200 for the home team; a match at 100
		' returns 0, and no match also returns 0.
		For c As Short = (i - 1) * 100 To (i * 100)
			If PlayerList(c) = p Then
				If c = 100 Then c = 0
				PlatoonMan = c
				Exit For
			End If
		Next c
	End Function
	
	Sub SetPlayerID()
		Dim n As Short
		For n = 1 To 200
			' Each of the 200 PLAYER nodes must exist, or SelectSingleNode yields Nothing and
			' InnerText throws.
			PlayerID(n) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & n & "]/CODENUMBR").InnerText.Trim
			If xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & n & "]/CARDLINK").InnerText.Trim = "Y" Then PlayerID(n) = PlayerID(n) & "Y"
			PlayerPos1(n) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & n & "]/POS1").InnerText.Trim
			PlayerPos2(n) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & n & "]/POS2").InnerText.Trim
			PlayerPos3(n) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & n & "]/POS3").InnerText.Trim
			
		Next n
	End Sub
End Class
