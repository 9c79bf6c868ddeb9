' Declares the shared in-memory state for league records: the LeagueInfo layout, a working copy
' named League with its file and record-position variables, and a second, independent set prefixed
' Import. Every member is Public in a Module, so all code in the program reads and changes the
' same single copy. Because LeagueInfo is a Structure, assigning League to another variable copies
' its fields rather than sharing them.
Option Strict Off
Option Explicit On
Module LeagueBritero
''' <summary>
''' Holds one record at a time, so putting another record into it replaces every field; copy it out
''' first if the earlier values are still needed.
''' </summary>
Public League As LeagueInfo
Public LeagueLen As Integer
Public LeagueFile As String
Public LeagueNum As Integer
'The current record is used to store the record number of the last record
'read
Public LeagueCurrentRecord As Integer
''' <summary>
''' Like the other Integer members, it starts at zero until code assigns it.
''' </summary>
Public LeagueLastRecord As Integer

'This is for Import Leagues
Public ImportLeague As LeagueInfo
Public ImportLeagueLen As Integer
Public ImportLeagueFile As String
Public ImportLeagueNum As Integer
'The current record is used to store the record number of the last record
'read
Public ImportLeagueCurrentRecord As Integer
Public ImportLeagueLastRecord As Integer

'This is where the physical memory is set or loaded from disk to memory
Public Structure LeagueInfo
    ''' <summary>
    ''' VBFixedString gives each field a fixed width for Visual Basic file I/O, so the record has a
    ''' constant size: 10 + 7×15 + 11 + 4 + 55×20 + 5 + 35 = 1270 characters. Fields follow
    ''' declaration order, so reordering or resizing one shifts every later field and old records
    ''' stop lining up.
    ''' </summary>
    <VBFixedString(10)> Public LeagueName As String
    <VBFixedString(15)> Public Division1Name As String
    <VBFixedString(15)> Public Division2Name As String
    <VBFixedString(15)> Public Division3Name As String
    <VBFixedString(15)> Public Division4Name As String
    <VBFixedString(15)> Public Division5Name As String
    <VBFixedString(15)> Public Division6Name As String
    <VBFixedString(15)> Public Division7Name As String
    ''' <summary>
    ''' Division8Name is 11 wide, not 15 like the other divisions; widening it grows the record by 4
    ''' and moves Season and every team name.
    ''' </summary>
    <VBFixedString(11)> Public Division8Name As String
    <VBFixedString(4)> Public Season As String
    <VBFixedString(20)> Public Team0Name As String
    <VBFixedString(20)> Public Team1Name As String
    <VBFixedString(20)> Public Team2Name As String
    <VBFixedString(20)> Public Team3Name As String
    <VBFixedString(20)> Public Team4Name As String
    <VBFixedString(20)> Public Team5Name As String
    <VBFixedString(20)> Public Team6Name As String
    <VBFixedString(20)> Public Team7Name As String
    <VBFixedString(20)> Public Team8Name As String
    <VBFixedString(20)> Public Team9Name As String
    <VBFixedString(20)> Public Team10Name As String
    <VBFixedString(20)> Public Team11Name As String
    <VBFixedString(20)> Public Team12Name As String
    <VBFixedString(20)> Public Team13Name As String
    <VBFixedString(20)> Public Team14Name As String
    <VBFixedString(20)> Public Team15Name As String
    <VBFixedString(20)> Public Team16Name As String
    <VBFixedString(20)> Public Team17Name As String
    <VBFixedString(20)> Public Team18Name As String
    <VBFixedString(20)> Public Team19Name As String
    <VBFixedString(20)> Public Team20Name As String
    <VBFixedString(20)> Public Team21Name As String
    <VBFixedString(20)> Public Team22Name As String
    <VBFixedString(20)> Public Team23Name As String
    <VBFixedString(20)> Public Team24Name As String
    <VBFixedString(20)> Public Team25Name As String
    <VBFixedString(20)> Public Team26Name As String
    <VBFixedString(20)> Public Team27Name As String
    <VBFixedString(20)> Public Team28Name As String
    <VBFixedString(20)> Public Team29Name As String
    <VBFixedString(20)> Public Team30Name As String
    <VBFixedString(20)> Public Team31Name As String
    <VBFixedString(20)> Public Team32Name As String
    <VBFixedString(20)> Public Team33Name As String
    <VBFixedString(20)> Public Team34Name As String
    <VBFixedString(20)> Public Team35Name As String
    <VBFixedString(20)> Public Team36Name As String
    <VBFixedString(20)> Public Team37Name As String
    <VBFixedString(20)> Public Team38Name As String
    <VBFixedString(20)> Public Team39Name As String
    <VBFixedString(20)> Public Team40Name As String
    <VBFixedString(20)> Public Team41Name As String
    <VBFixedString(20)> Public Team42Name As String
    <VBFixedString(20)> Public Team43Name As String
    <VBFixedString(20)> Public Team44Name As String
    <VBFixedString(20)> Public Team45Name As String
    <VBFixedString(20)> Public Team46Name As String
    <VBFixedString(20)> Public Team47Name As String
    <VBFixedString(20)> Public Team48Name As String
    <VBFixedString(20)> Public Team49Name As String
    <VBFixedString(20)> Public Team50Name As String
    <VBFixedString(20)> Public Team51Name As String
    <VBFixedString(20)> Public Team52Name As String
    <VBFixedString(20)> Public Team53Name As String
    <VBFixedString(20)> Public Team54Name As String
    ''' <summary>
    ''' Team55Name is only 5 wide, against 20 for Team0Name to Team54Name, so it holds at most five
    ''' characters.
    ''' </summary>
    <VBFixedString(5)> Public Team55Name As String
    <VBFixedString(35)> Public WebAddress As String
End Structure
End Module
