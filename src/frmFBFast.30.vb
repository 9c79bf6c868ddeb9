' Fills the shared PlayerUsage table for each side not set to "HUMAN", indexed by the slot
' FindPlayer returns, with column 0 holding that slot, column 1 a run value and column 2 a
' receiving value. Values come first from each coach XML's PLAYERUSAGE entries. When a side's rows
' end up with no nonzero run or receiving value, they are refilled from RUNFREQUENCY and
' PASSFREQUENCY in the stats XML.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form
	
	'COACHES
	
	
	Public Sub SetOffCoachArrays()
		Dim blockcounter As Short
		Dim PlayerCounter As Short
		Dim usesPassers As Boolean
		
		'clears coach arrays
		For blockcounter = 1 To 200
			' Clearing all 200 rows first keeps the later nonzero checks from seeing values left
			' by an earlier call.
			PlayerUsage(blockcounter, 0) = 0
			PlayerUsage(blockcounter, 1) = 0
			PlayerUsage(blockcounter, 2) = 0
		Next blockcounter
		If GlobalBritero.VCoachFile <> "HUMAN" Then
			For blockcounter = 1 To 100
				PlayerCounter = FindPlayer(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYERUSAGE/ID[" & CStr(blockcounter) & "]").InnerText.Trim, "off")
				PlayerUsage(PlayerCounter, 0) = PlayerCounter
				' When FindPlayer returns 0, only row 0 column 0 is written and the run and
				' receiving values are skipped.
				If PlayerCounter <> 0 Then
					PlayerUsage(PlayerCounter, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYERUSAGE/RUN[" & CStr(blockcounter) & "]").InnerText.Trim)
				End If
				If PlayerCounter <> 0 Then
					PlayerUsage(PlayerCounter, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYERUSAGE/REC[" & CStr(blockcounter) & "]").InnerText.Trim)
				End If
			Next 
		End If
		If GlobalBritero.HCoachFile <> "HUMAN" Then
			For blockcounter = 1 To 100
				PlayerCounter = FindPlayer(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYERUSAGE/ID[" & CStr(blockcounter) & "]").InnerText.Trim, "off")
				PlayerUsage(PlayerCounter, 0) = PlayerCounter
				If PlayerCounter <> 0 Then
					PlayerUsage(PlayerCounter, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYERUSAGE/RUN[" & CStr(blockcounter) & "]").InnerText.Trim)
				End If
				If PlayerCounter <> 0 Then
					PlayerUsage(PlayerCounter, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYERUSAGE/REC[" & CStr(blockcounter) & "]").InnerText.Trim)
				End If
			Next 
		End If
		usesPassers = False
		If GlobalBritero.VCoachFile <> "HUMAN" Then
			For blockcounter = 1 To 100
				' One nonzero run or receiving value in rows 1 to 100 is enough to keep the coach
				' data and skip the stats fallback.
				If (PlayerUsage(blockcounter, 1) <> 0) Or (PlayerUsage(blockcounter, 2) <> 0) Then
					usesPassers = True
					Exit For
				End If
			Next blockcounter
			If Not (usesPassers) Then
				For blockcounter = 1 To 100
					Try
						' If a PLAYER entry is missing, SelectSingleNode returns Nothing and
						' reading InnerText throws, so the loop stops and later rows stay 0.
						PlayerUsage(blockcounter, 1) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(blockcounter) & "]/RUNFREQUENCY").InnerText.Trim)
						PlayerUsage(blockcounter, 2) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(blockcounter) & "]/PASSFREQUENCY").InnerText.Trim)
					Catch ex As Exception
						Exit For
					End Try
				Next 
			End If
		End If
		' Reset so the home check does not inherit the visitor result.
		usesPassers = False
		If GlobalBritero.HCoachFile <> "HUMAN" Then
			For blockcounter = 101 To 200
				If (PlayerUsage(blockcounter, 1) <> 0) Or (PlayerUsage(blockcounter, 2) <> 0) Then
					usesPassers = True
					Exit For
				End If
			Next blockcounter
			If Not (usesPassers) Then
				' The PLAYER index equals the row, so home rows read PLAYER[101] through
				' PLAYER[200].
				For blockcounter = 101 To 200
					Try
						PlayerUsage(blockcounter, 1) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(blockcounter) & "]/RUNFREQUENCY").InnerText.Trim)
						PlayerUsage(blockcounter, 2) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(blockcounter) & "]/PASSFREQUENCY").InnerText.Trim)
					Catch ex As Exception
						Exit For
					End Try
				Next 
			End If
		End If
	End Sub
End Class
