' Describes one team's setup record, PlatoonInfo: name, helmet, colors, the five offensive and
' five defensive packages, special-team units, backups, roster, stadium, weather and coach data.
' The shared IEPlatoon instance holds one record at a time, and the path, file name, length, count
' and record numbers are kept alongside it. Initialize must run before any package array is
' touched, because those fields begin as Nothing.
Option Strict Off
Option Explicit On
Module IEPlatoonBritero
	
	' 2004 Make a settings file for PlatoonInfo
	
	Public IEPlatoonLen As Integer
	' 2007 Augmented

	Public IEPlatoonNum As Integer
	Public IEPlatoonCurrentRecord As Integer
	Public IEPlatoonLastRecord As Integer
	Public IEPlatoonPath As String
	Public Structure PlatoonInfo
		<VBFixedString(20)> Dim TeamName As String
		<VBFixedString(30)> Dim Helmet As String
		Dim Kolor As Short
		Dim Kolor2 As Short
		Dim InitialOffense As Short
		Dim InitialDefense As Short
		''' <summary>
		''' Each package has an upper bound of 10, giving eleven slots, and Initialize gives them
		''' the same bound.
		''' </summary>
		<VBFixedArray(10)> Dim OPackage1() As Short

		<VBFixedArray(10)> Dim OPackage2() As Short

		<VBFixedArray(10)> Dim OPackage3() As Short

		<VBFixedArray(10)> Dim OPackage4() As Short

		<VBFixedArray(10)> Dim OPackage5() As Short

		<VBFixedArray(10)> Dim DPackage1() As Short

		<VBFixedArray(10)> Dim DPackage2() As Short

		<VBFixedArray(10)> Dim DPackage3() As Short

		<VBFixedArray(10)> Dim DPackage4() As Short

		<VBFixedArray(10)> Dim DPackage5() As Short

		<VBFixedArray(10)> Dim KOPackage() As Short
		<VBFixedArray(10)> Dim PTPackage() As Short
		<VBFixedArray(10)> Dim PTRetPackage() As Short
		<VBFixedArray(10)> Dim KORetPackage() As Short
		<VBFixedArray(10)> Dim FieldGoal() As Short
		<VBFixedArray(10)> Dim OBackups() As Short
		<VBFixedArray(10)> Dim DBackups() As Short
		<VBFixedArray(10)> Dim SBackups() As Short
		''' <summary>
		''' 101 slots, indexes 0 through 100, the same size as the roster arrays in GlobalBritero.
		''' </summary>
		<VBFixedArray(100)> Dim Players() As Short

		<VBFixedString(15)> Dim Stadium As String

		Dim Hot As Short
		Dim PreSpecifiedCoach As Short

		<VBFixedString(3)> Dim TeamInitials As String

		''' <summary>
		''' This is an Integer of four bytes, unlike the two-byte Short Kolor fields, so a color
		''' value beyond the Short range fits here.
		''' </summary>
		Dim NewKolor As Integer
		Dim NewKolor2 As Integer
		Dim League As Short
		Dim TeamNumber As Short
		<VBFixedString(25)> Dim Coach As String
		Dim Precipitation As Short
		Dim Wind As Short
		Dim Cold As Short
		Dim Turf As Short
		'                         2000 Additions
		<VBFixedString(9967)> Dim Extra As String

		Public Sub Initialize()
			ReDim OPackage1(10)
			ReDim OPackage2(10)
			ReDim OPackage3(10)
			ReDim OPackage4(10)
			ReDim OPackage5(10)
			ReDim DPackage1(10)
			ReDim DPackage2(10)
			ReDim DPackage3(10)
			ReDim DPackage4(10)
			ReDim DPackage5(10)
			ReDim KOPackage(10)
			ReDim PTPackage(10)
			ReDim PTRetPackage(10)
			ReDim KORetPackage(10)
			ReDim FieldGoal(10)
			ReDim OBackups(10)
			ReDim DBackups(10)
			ReDim SBackups(10)
			ReDim Players(100)
		End Sub
	End Structure
	
	Public IEPlatoon As PlatoonInfo
	Public IEPlatoonFile As String
	
End Module
