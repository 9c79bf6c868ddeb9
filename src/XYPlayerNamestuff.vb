' Declares the shared in-memory state for play records: the PlayInfo2 layout, a working copy named
' Pla, and Integer file and record-position variables. All of them are Public in one module, so
' any code reads and changes the same values. PlayInfo2 mixes fixed-width text with Short fields.
' After the text it holds numbered player slots with ratings for each side, then ball-carrier
' slots, two sets of six location values and a motion pair.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module PlayBritero
''' <summary>
''' Pla is the single shared buffer, so loading another record replaces all of its fields. Because
''' it is a Structure, assigning it elsewhere copies it.
''' </summary>
Public Pla As PlayInfo2
Public PlayLen As Integer
Public PlayFile As String
Public PlayNum As Integer
'The current record is used to store the record number of the last record
'read
Public PlayCurrentRecord As Integer
Public PlayLastRecord As Integer

'This is where the physical memory is set it is always a fixed length
'The place holder in memory
Public Structure PlayInfo2
	''' <summary>
	''' The layout holds 252 characters of fixed text (30 + 30 + 1 + 50, then 40 + 40 of ratings,
	''' then 61) and 74 Shorts. Every field follows declaration order, so moving or resizing one
	''' shifts everything after it.
	''' </summary>
	<VBFixedString(30)> Public Description As String
	<VBFixedString(30)> Public Illustration As String
	<VBFixedString(1)> Public PlayType As String
	<VBFixedString(50)> Public Line1 As String
	''' <summary>
	''' OffPlayer, OffRating, DefPlayer, DefRating and BallCarrier each have twenty fields numbered
	''' 1 to 20, and each Short slot holds a value from -32768 to 32767.
	''' </summary>
	Dim OffPlayer1 As Short
	Dim OffPlayer2 As Short
	Dim OffPlayer3 As Short
	Dim OffPlayer4 As Short
	Dim OffPlayer5 As Short
	Dim OffPlayer6 As Short
	Dim OffPlayer7 As Short
	Dim OffPlayer8 As Short
	Dim OffPlayer9 As Short
	Dim OffPlayer10 As Short
	Dim OffPlayer11 As Short
	Dim OffPlayer12 As Short
	Dim OffPlayer13 As Short
	Dim OffPlayer14 As Short
	Dim OffPlayer15 As Short
	Dim OffPlayer16 As Short
	Dim OffPlayer17 As Short
	Dim OffPlayer18 As Short
	Dim OffPlayer19 As Short
	Dim OffPlayer20 As Short
	''' <summary>
	''' The ratings are two-character text rather than Shorts, so each one fits only a value written
	''' in at most two characters, such as 0 to 99.
	''' </summary>
	<VBFixedString(2)> Public OffRating1 As String
	<VBFixedString(2)> Public OffRating2 As String
	<VBFixedString(2)> Public OffRating3 As String
	<VBFixedString(2)> Public OffRating4 As String
	<VBFixedString(2)> Public OffRating5 As String
	<VBFixedString(2)> Public OffRating6 As String
	<VBFixedString(2)> Public OffRating7 As String
	<VBFixedString(2)> Public OffRating8 As String
	<VBFixedString(2)> Public OffRating9 As String
	<VBFixedString(2)> Public OffRating10 As String
	<VBFixedString(2)> Public OffRating11 As String
	<VBFixedString(2)> Public OffRating12 As String
	<VBFixedString(2)> Public OffRating13 As String
	<VBFixedString(2)> Public OffRating14 As String
	<VBFixedString(2)> Public OffRating15 As String
	<VBFixedString(2)> Public OffRating16 As String
	<VBFixedString(2)> Public OffRating17 As String
	<VBFixedString(2)> Public OffRating18 As String
	<VBFixedString(2)> Public OffRating19 As String
	<VBFixedString(2)> Public OffRating20 As String
	Dim DefPlayer1 As Short
	Dim DefPlayer2 As Short
	Dim DefPlayer3 As Short
	Dim DefPlayer4 As Short
	Dim DefPlayer5 As Short
	Dim DefPlayer6 As Short
	Dim DefPlayer7 As Short
	Dim DefPlayer8 As Short
	Dim DefPlayer9 As Short
	Dim DefPlayer10 As Short
	Dim DefPlayer11 As Short
	Dim DefPlayer12 As Short
	Dim DefPlayer13 As Short
	Dim DefPlayer14 As Short
	Dim DefPlayer15 As Short
	Dim DefPlayer16 As Short
	Dim DefPlayer17 As Short
	Dim DefPlayer18 As Short
	Dim DefPlayer19 As Short
	Dim DefPlayer20 As Short
	<VBFixedString(2)> Public DefRating1 As String
	<VBFixedString(2)> Public DefRating2 As String
	<VBFixedString(2)> Public DefRating3 As String
	<VBFixedString(2)> Public DefRating4 As String
	<VBFixedString(2)> Public DefRating5 As String
	<VBFixedString(2)> Public DefRating6 As String
	<VBFixedString(2)> Public DefRating7 As String
	<VBFixedString(2)> Public DefRating8 As String
	<VBFixedString(2)> Public DefRating9 As String
	<VBFixedString(2)> Public DefRating10 As String
	<VBFixedString(2)> Public DefRating11 As String
	<VBFixedString(2)> Public DefRating12 As String
	<VBFixedString(2)> Public DefRating13 As String
	<VBFixedString(2)> Public DefRating14 As String
	<VBFixedString(2)> Public DefRating15 As String
	<VBFixedString(2)> Public DefRating16 As String
	<VBFixedString(2)> Public DefRating17 As String
	<VBFixedString(2)> Public DefRating18 As String
	<VBFixedString(2)> Public DefRating19 As String
	<VBFixedString(2)> Public DefRating20 As String
	Dim BallCarrier1 As Short
	Dim BallCarrier2 As Short
	Dim BallCarrier3 As Short
	Dim BallCarrier4 As Short
	Dim BallCarrier5 As Short
	Dim BallCarrier6 As Short
	Dim BallCarrier7 As Short
	Dim BallCarrier8 As Short
	Dim BallCarrier9 As Short
	Dim BallCarrier10 As Short
	Dim BallCarrier11 As Short
	Dim BallCarrier12 As Short
	Dim BallCarrier13 As Short
	Dim BallCarrier14 As Short
	Dim BallCarrier15 As Short
	Dim BallCarrier16 As Short
	Dim BallCarrier17 As Short
	Dim BallCarrier18 As Short
	Dim BallCarrier19 As Short
	Dim BallCarrier20 As Short
	''' <summary>
	''' Location1 and Location2 each hold six Shorts in the same order: QB, SE, FL, TE, FB, HB. Keep
	''' that order when you edit them, because it is the order of the stored layout.
	''' </summary>
	Dim Location1QB As Short
	Dim Location1SE As Short
	Dim Location1FL As Short
	Dim Location1TE As Short
	Dim Location1FB As Short
	Dim Location1HB As Short
	Dim Location2QB As Short
	Dim Location2SE As Short
	Dim Location2FL As Short
	Dim Location2TE As Short
	Dim Location2FB As Short
	Dim Location2HB As Short
	Dim MotionMan As Short
	Dim MotionLocation As Short
	''' <summary>
	''' Extra ends the record. Shrinking it by exactly the width of any new field keeps the record
	''' size unchanged and leaves every earlier field in place.
	''' </summary>
	<VBFixedString(61)> Public Extra As String
End Structure
End Module
