' Holds one recent-file record, RecentI, in a fixed layout for record-based file access, plus its
' record number, name, file, length and count; Initialize allocates the 27-slot Alpha array.
Option Strict Off
Option Explicit On
Module RecentBritero
	
	Public RecentI As RecentFileInfo
	Public Structure RecentFileInfo
		<VBFixedString(500)> Dim RecentFileName As String
		Dim RecentLeague As Short
		<VBFixedString(4)> Dim RecentScoreboard As String
		<VBFixedArray(26)> Dim Alpha() As Short
		<VBFixedString(542)> Dim Extra As String

		Public Sub Initialize()
			ReDim Alpha(26)
		End Sub
	End Structure
	
	Public RecentRecordNumber As Integer
	Public RecentName As String
	Public RecentNum As Integer
	Public RecentFile As String
	Public RecentLen As Integer
	Public RecentLastRecord As Integer
End Module
