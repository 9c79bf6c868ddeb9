' Holds the game settings as one fixed-layout record, GameOptionInfo, with the shared instance
' GameOption and counters for the record number, length, last and current record. The
' VBFixedString and VBFixedArray attributes give every field a set width, so the structure can be
' moved to and from a random-access file as a fixed-length record. Initialize has to run before
' StopClockOB is used, because a structure's array field starts as Nothing.
Option Strict Off
Option Explicit On
Module GameOptionsBritero
	
	' 2004 Make a settings file for GameOptions
	' 2007 Augmented
	
	Public GameOptionFile As String
	
	Public Structure GameOptionInfo
		Dim KickoffYL As Short
		Dim TwoPointConversion As Short
		Dim VComputerCoach As Short
		Dim HComputerCoach As Short
		Dim MissedFG As Short
		Dim GoalPost As Short
		Dim OTOptions As Short
		Dim Autoplay As Short
		Dim FatigueSystem As Short
		Dim PlayByPlaySystem As Short
		Dim WeatherSystem As Short
		Dim Month As Short
		Dim ShowHelmets As Short
		Dim ShowRoutes As Short
		Dim PlayClock As Short
		Dim RunIndex As Short
		''' <summary>
		''' Penalty settings come in pairs: a three-character value followed by a one-character
		''' companion field, with the offensive pairs first and then the defensive ones.
		''' </summary>
		<VBFixedString(3)> Dim OHolding As String

		<VBFixedString(1)> Dim OHoldingLOD As String

		<VBFixedString(3)> Dim OFalseStart As String

		<VBFixedString(1)> Dim OFalseStartLOD As String

		<VBFixedString(3)> Dim OPassInterference As String

		<VBFixedString(1)> Dim OPassInterferenceLOD As String

		<VBFixedString(3)> Dim ODelay As String

		<VBFixedString(1)> Dim ODelayLOD As String

		<VBFixedString(3)> Dim OGrounding As String

		<VBFixedString(1)> Dim OGroundingLOD As String

		<VBFixedString(3)> Dim OPersonalFoul As String

		<VBFixedString(1)> Dim OPersonalFoulLOD As String

		<VBFixedString(3)> Dim DHolding As String

		<VBFixedString(1)> Dim DHolding1ST As String

		<VBFixedString(3)> Dim DOffsides As String

		<VBFixedString(1)> Dim DOffsides1ST As String

		<VBFixedString(3)> Dim DPassInerference As String

		<VBFixedString(1)> Dim DPassInterference1ST As String

		<VBFixedString(3)> Dim DTooManyMen As String

		<VBFixedString(1)> Dim DTooManyMen1ST As String

		<VBFixedString(3)> Dim DFaceMaskMinor As String

		<VBFixedString(1)> Dim DFaceMaskMinor1ST As String

		<VBFixedString(3)> Dim DFaceMaskMajor As String

		<VBFixedString(1)> Dim DFaceMaskMajor1ST As String

		<VBFixedString(3)> Dim DPersonalFoul As String

		<VBFixedString(1)> Dim DPersonalFoul1ST As String

		Dim TimeQuarter As Short

		<VBFixedString(1)> Dim StopClock1st As String

		<VBFixedString(1)> Dim TwoMinuteWarning As String

		<VBFixedString(3)> Dim KickOB As String

		<VBFixedString(1)> Dim KickOBRekick As String

		Dim PBPDelay As Short
		Dim PBPFontSize As Short

		Dim FGIndex As Short

		Dim PlayList As Short

		Dim Toolbar As Short

		''' <summary>
		''' VBFixedArray(4) sets an upper bound of 4, so this holds five elements, indexes 0 through
		''' 4.
		''' </summary>
		<VBFixedArray(4)> Dim StopClockOB() As Short
		Dim Defer As Short
		Dim VCoachResponsibility As Short
		Dim HCoachResponsibility As Short
		Dim PlayerIconSize As Short
		''' <summary>
		''' When written as a fixed-length record, shorter text is padded with spaces to 120
		''' characters and longer text is cut off.
		''' </summary>
		<VBFixedString(120)> Dim FieldImage As String
		Dim ScoreboardFontSize As Short
		Dim PlayListFontSize As Short
		Dim TimePerPlayAdjuster As Short
		Dim TimeQuarterOT As Short
		Dim TouchbackKickoff As Short
		Dim TouchbackPunt As Short
		Dim TouchbackOther As Short
		Dim PlayerFontSize As Short
		Dim InjuryReducer As Short
		''' <summary>
		''' Extra pads the record, so taking space for a new field out of it keeps the total record
		''' length unchanged.
		''' </summary>
		<VBFixedString(770)> Dim Extra As String

		Public Sub Initialize()
			ReDim StopClockOB(4)
		End Sub
	End Structure
	
	Public GameOption As GameOptionInfo
	Public GameOptionNum As Short
	Public GameOptionLen As Short
	Public GameOptionLast As Short
	Public GameOptionCurrent As Short
	
End Module
