' Declares a fixed-layout play-by-play record, PlayByPlayType, with a shared working copy PlaByPla
' and Short file and record-position variables, so record numbers cannot pass 32767.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module PlayByPlayBritero
Public PlayByPlayLen As Short
Public PlayByPlayFile As String
Public PlayByPlayNum As Short
Public PlayByPlayCurrentRecord As Short
Public PlayByPlayLastRecord As Short


Public PlaByPla As PlayByPlayType
Public Structure PlayByPlayType
	Dim ResultNumber As Short
	Dim TypeOfPlay As Short
	Dim FieldPosition As Short
	Dim RunPlayResult As Short
	Dim PassPlayResult As Short
	Dim SpeedSetting As Short
	Dim ScoreSit As Short
	''' <summary>
	''' At 350 characters, this text is by far the largest field in the record.
	''' </summary>
	<VBFixedString(350)> Public PlayByPlayText As String
	<VBFixedString(4)> Public Weird As String
	Dim ReturnPlayResult As Short
	<VBFixedString(3)> Public Contributor As String
	<VBFixedString(14)> Public Identifier As String
	<VBFixedString(15)> Public Style As String
	Dim OutOfBounds As Short
	<VBFixedString(8)> Public Extra As String
End Structure
End Module
