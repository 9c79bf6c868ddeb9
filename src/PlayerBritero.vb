' Declares the shared in-memory state for player records: the PlayerInfo2Old layout, one working
' copy named PlayerOld, and three sets of file, number and record-position variables. Those sets
' are a main set, an Import set and an Import…2 set, and the two import sets each add a path. Only
' one record buffer, PlayerOld, is declared here, so every set that loads a record into it
' overwrites whatever was there before. Every member is Public in a Module, so any code in the
' program shares the same values.
Option Strict Off
Option Explicit On
Module PlayerBritero
''' <summary>
''' Because PlayerInfo2Old is a Structure, copying PlayerOld to another variable takes a snapshot,
''' and later changes to one do not affect the other.
''' </summary>
Public PlayerOld As PlayerInfo2Old
Public PlayerLenOld As Integer
Public RecordLenOld As Short
Public PlayerFileOld As String
Public PlayerNumOld As Integer
'The current record is used to store the record number of the last record
'read
Public PlayerCurrentRecordOld As Integer
Public PlayerLastRecordOld As Integer
Public PlayCurrentXML As Integer
''' <summary>
''' This is the first of two import sets, and it keeps its own file, number and positions apart from
''' the main set. Both sets still rely on PlayerOld as their only buffer.
''' </summary>
Public ImportPlayerFileOld As String
Public ImportPlayerNumOld As Integer
'The current record is used to store the record number of the last record
'read
Public ImportPlayerCurrentRecordOld As Integer
Public ImportPlayerLastRecordOld As Integer
Public ImportPlayerPathOld As String
''' <summary>
''' This second import set follows the first one field for field, with the suffix 2, so two import
''' sources can each keep their own position.
''' </summary>
Public ImportPlayerFile2Old As String
Public ImportPlayerNum2Old As Integer
'The current record is used to store the record number of the last record
'read
Public ImportPlayerCurrentRecord2Old As Integer
Public ImportPlayerLastRecord2Old As Integer
Public ImportPlayerPath2Old As String
'This is where the physical memory is set or loaded from disk to memory
Public Structure PlayerInfo2Old
    ''' <summary>
    ''' Fixed widths make every record the same size. The widths add up to 265 characters: 22 of
    ''' name, 6 of position, 4 of age and injury, 12 of lettered ratings, 110 of numbered ratings,
    ''' 27 of kick and return fields, 5 of status and 79 after those. Fields follow declaration
    ''' order, so moving or resizing one shifts every field after it.
    ''' </summary>
    <VBFixedString(10)> Public FirstName As String
    <VBFixedString(12)> Public LastName As String
    <VBFixedString(2)> Public Position1 As String
    <VBFixedString(2)> Public Position2 As String
    <VBFixedString(2)> Public Position3 As String
    ''' <summary>
    ''' Age and the ratings are stored as two-character text, not as numbers, so a value fits only
    ''' with at most two characters, from 0 to 99 or from -9 to -1.
    ''' </summary>
    <VBFixedString(2)> Public Age As String
    <VBFixedString(2)> Public Injury As String
    <VBFixedString(2)> Public RatingA As String
    <VBFixedString(2)> Public RatingB As String
    <VBFixedString(2)> Public RatingC As String
    <VBFixedString(2)> Public RatingD As String
    <VBFixedString(2)> Public RatingE As String
    <VBFixedString(2)> Public RatingX As String
    ''' <summary>
    ''' A2 to A12 form a group of eleven fields numbered from 2 to 12, and the B, C, D and E groups
    ''' follow the same pattern. Together the five groups add 110 characters, and none of them has a
    ''' field numbered 1.
    ''' </summary>
    <VBFixedString(2)> Public A2 As String
    <VBFixedString(2)> Public A3 As String
    <VBFixedString(2)> Public A4 As String
    <VBFixedString(2)> Public A5 As String
    <VBFixedString(2)> Public A6 As String
    <VBFixedString(2)> Public A7 As String
    <VBFixedString(2)> Public A8 As String
    <VBFixedString(2)> Public A9 As String
    <VBFixedString(2)> Public A10 As String
    <VBFixedString(2)> Public A11 As String
    <VBFixedString(2)> Public A12 As String
    <VBFixedString(2)> Public B2 As String
    <VBFixedString(2)> Public B3 As String
    <VBFixedString(2)> Public B4 As String
    <VBFixedString(2)> Public B5 As String
    <VBFixedString(2)> Public B6 As String
    <VBFixedString(2)> Public B7 As String
    <VBFixedString(2)> Public B8 As String
    <VBFixedString(2)> Public B9 As String
    <VBFixedString(2)> Public B10 As String
    <VBFixedString(2)> Public B11 As String
    <VBFixedString(2)> Public B12 As String
    <VBFixedString(2)> Public C2 As String
    <VBFixedString(2)> Public C3 As String
    <VBFixedString(2)> Public C4 As String
    <VBFixedString(2)> Public C5 As String
    <VBFixedString(2)> Public C6 As String
    <VBFixedString(2)> Public C7 As String
    <VBFixedString(2)> Public C8 As String
    <VBFixedString(2)> Public C9 As String
    <VBFixedString(2)> Public C10 As String
    <VBFixedString(2)> Public C11 As String
    <VBFixedString(2)> Public C12 As String
    <VBFixedString(2)> Public D2 As String
    <VBFixedString(2)> Public D3 As String
    <VBFixedString(2)> Public D4 As String
    <VBFixedString(2)> Public D5 As String
    <VBFixedString(2)> Public D6 As String
    <VBFixedString(2)> Public D7 As String
    <VBFixedString(2)> Public D8 As String
    <VBFixedString(2)> Public D9 As String
    <VBFixedString(2)> Public D10 As String
    <VBFixedString(2)> Public D11 As String
    <VBFixedString(2)> Public D12 As String
    <VBFixedString(2)> Public E2 As String
    <VBFixedString(2)> Public E3 As String
    <VBFixedString(2)> Public E4 As String
    <VBFixedString(2)> Public E5 As String
    <VBFixedString(2)> Public E6 As String
    <VBFixedString(2)> Public E7 As String
    <VBFixedString(2)> Public E8 As String
    <VBFixedString(2)> Public E9 As String
    <VBFixedString(2)> Public E10 As String
    <VBFixedString(2)> Public E11 As String
    <VBFixedString(2)> Public E12 As String
    <VBFixedString(2)> Public KRRating As String
    <VBFixedString(1)> Public KRLetter As String
    <VBFixedString(2)> Public KRLong As String
    <VBFixedString(2)> Public PRRating As String
    <VBFixedString(1)> Public PRLetter As String
    <VBFixedString(2)> Public PRLong As String
    <VBFixedString(2)> Public PRFairCatch As String
    <VBFixedString(2)> Public KCRating As String
    <VBFixedString(1)> Public KCLetter As String
    <VBFixedString(2)> Public PCRating As String
    <VBFixedString(1)> Public PCLetter As String
    <VBFixedString(1)> Public RetLetter As String
    <VBFixedString(2)> Public RetLong As String
    <VBFixedString(2)> Public Audible As String
    <VBFixedString(2)> Public Interception As String
    <VBFixedString(2)> Public Fatigue As String
    <VBFixedString(1)> Public League1Status As String
    <VBFixedString(1)> Public League2Status As String
    <VBFixedString(1)> Public League3Status As String
    <VBFixedString(1)> Public League4Status As String
    <VBFixedString(1)> Public League5Status As String
    <VBFixedString(8)> Public CodeNumber As String
    <VBFixedString(10)> Public Nickname As String
    <VBFixedString(2)> Public Speed As String
    <VBFixedString(10)> Public Adjective As String
    <VBFixedString(3)> Public NFLTeam As String
    <VBFixedString(2)> Public RunFrequency As String
    <VBFixedString(2)> Public PassFrequency As String
    <VBFixedString(2)> Public Fumble As String
    <VBFixedString(2)> Public LongFreq As String
    <VBFixedString(2)> Public CardLink As String
    <VBFixedString(1)> Public Draft As String
    <VBFixedString(1)> Public Mudder As String
    ''' <summary>
    ''' Salary1 to Salary5 each hold four characters, so a salary written as digits can be at most
    ''' 9999.
    ''' </summary>
    <VBFixedString(4)> Public Salary1 As String
    <VBFixedString(4)> Public Salary2 As String
    <VBFixedString(4)> Public Salary3 As String
    <VBFixedString(4)> Public Salary4 As String
    <VBFixedString(4)> Public Salary5 As String
    <VBFixedString(2)> Public Uniform As String
    ''' <summary>
    ''' Extra closes the record. Adding a field and shrinking Extra by the same width keeps the
    ''' total at 265 and leaves every earlier field where it was.
    ''' </summary>
    <VBFixedString(12)> Public Extra As String
End Structure
End Module
