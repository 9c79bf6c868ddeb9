''' <summary>
''' Declares the record layouts and shared state for schedule and team data, in three modules that
''' each pair a Public Structure with one module-level instance of it, plus a String and several
''' numeric fields. The VBFixedArray and VBFixedString attributes fix each record's size and field
''' layout for Visual Basic file I/O, but they allocate nothing. Each structure's Initialize must
''' therefore run before its arrays are indexed or the record is written. Everything is declared at
''' module scope, so all code in the program reads and changes the same single instances.
''' </summary>
Module ScheduleBritero
    'Type SchedOldInfo - Old Schedule File
    'Records 1 Through 20
    Public Structure ScheduleInfo
        ''' <summary>
        ''' VBFixedArray(20) gives bounds 0 to 20, so each of these forty arrays holds 21 Short
        ''' values. The arrays are declared as Visitor/Home pairs for weeks 1 through 20, and each
        ''' pair has the same bounds.
        ''' </summary>
        <VBFixedArray(20)> Public Week1Visitor() As Short
        <VBFixedArray(20)> Public Week1Home() As Short
        <VBFixedArray(20)> Public Week2Visitor() As Short
        <VBFixedArray(20)> Public Week2Home() As Short
        <VBFixedArray(20)> Public Week3Visitor() As Short
        <VBFixedArray(20)> Public Week3Home() As Short
        <VBFixedArray(20)> Public Week4Visitor() As Short
        <VBFixedArray(20)> Public Week4Home() As Short
        <VBFixedArray(20)> Public Week5Visitor() As Short
        <VBFixedArray(20)> Public Week5Home() As Short
        <VBFixedArray(20)> Public Week6Visitor() As Short
        <VBFixedArray(20)> Public Week6Home() As Short
        <VBFixedArray(20)> Public Week7Visitor() As Short
        <VBFixedArray(20)> Public Week7Home() As Short
        <VBFixedArray(20)> Public Week8Visitor() As Short
        <VBFixedArray(20)> Public Week8Home() As Short
        <VBFixedArray(20)> Public Week9Visitor() As Short
        <VBFixedArray(20)> Public Week9Home() As Short
        <VBFixedArray(20)> Public Week10Visitor() As Short
        <VBFixedArray(20)> Public Week10Home() As Short
        <VBFixedArray(20)> Public Week11Visitor() As Short
        <VBFixedArray(20)> Public Week11Home() As Short
        <VBFixedArray(20)> Public Week12Visitor() As Short
        <VBFixedArray(20)> Public Week12Home() As Short
        <VBFixedArray(20)> Public Week13Visitor() As Short
        <VBFixedArray(20)> Public Week13Home() As Short
        <VBFixedArray(20)> Public Week14Visitor() As Short
        <VBFixedArray(20)> Public Week14Home() As Short
        <VBFixedArray(20)> Public Week15Visitor() As Short
        <VBFixedArray(20)> Public Week15Home() As Short
        <VBFixedArray(20)> Public Week16Visitor() As Short
        <VBFixedArray(20)> Public Week16Home() As Short
        <VBFixedArray(20)> Public Week17Visitor() As Short
        <VBFixedArray(20)> Public Week17Home() As Short
        <VBFixedArray(20)> Public Week18Visitor() As Short
        <VBFixedArray(20)> Public Week18Home() As Short
        <VBFixedArray(20)> Public Week19Visitor() As Short
        <VBFixedArray(20)> Public Week19Home() As Short
        <VBFixedArray(20)> Public Week20Visitor() As Short
        <VBFixedArray(20)> Public Week20Home() As Short
        ''' <summary>
        ''' PlayThrough is a Short here, while the structure in ScheduleNewBritero declares a field
        ''' of the same name as a Date, so the two records do not share a layout.
        ''' </summary>
        Public PlayThrough As Short
        ''' <summary>
        ''' A new ScheduleInfo has every array set to Nothing. This ReDim pass allocates all forty
        ''' arrays with upper bound 20, which matches the attributes, so the in-memory arrays agree
        ''' with the declared record size. Calling it again discards any values already stored,
        ''' because ReDim here has no Preserve.
        ''' </summary>
        Public Sub Initialize()
            ReDim Week1Visitor(20)
            ReDim Week1Home(20)
            ReDim Week2Visitor(20)
            ReDim Week2Home(20)
            ReDim Week3Visitor(20)
            ReDim Week3Home(20)
            ReDim Week4Visitor(20)
            ReDim Week4Home(20)
            ReDim Week5Visitor(20)
            ReDim Week5Home(20)
            ReDim Week6Visitor(20)
            ReDim Week6Home(20)
            ReDim Week7Visitor(20)
            ReDim Week7Home(20)
            ReDim Week8Visitor(20)
            ReDim Week8Home(20)
            ReDim Week9Visitor(20)
            ReDim Week9Home(20)
            ReDim Week10Visitor(20)
            ReDim Week10Home(20)
            ReDim Week11Visitor(20)
            ReDim Week11Home(20)
            ReDim Week12Visitor(20)
            ReDim Week12Home(20)
            ReDim Week13Visitor(20)
            ReDim Week13Home(20)
            ReDim Week14Visitor(20)
            ReDim Week14Home(20)
            ReDim Week15Visitor(20)
            ReDim Week15Home(20)
            ReDim Week16Visitor(20)
            ReDim Week16Home(20)
            ReDim Week17Visitor(20)
            ReDim Week17Home(20)
            ReDim Week18Visitor(20)
            ReDim Week18Home(20)
            ReDim Week19Visitor(20)
            ReDim Week19Home(20)
            ReDim Week20Visitor(20)
            ReDim Week20Home(20)
        End Sub
    End Structure
    ''' <summary>
    ''' This is the one shared ScheduleInfo instance. Initialize has to be called on it before its
    ''' week arrays can be used.
    ''' </summary>
    Public Sched As ScheduleInfo
    Public SchedNum As Short
    Public SchedLen As Short
    Public SchedFile As String
    Public SchedLast As Short
    Public WeekNumber As Short
    Public GameNumber As Short
End Module

''' <summary>
''' Holds a second schedule layout, separate from ScheduleInfo, in which games are kept in single 0
''' to 50 arrays rather than in per-week array pairs.
''' </summary>
Module ScheduleNewBritero
    'Type SchedNewInfo - New Schedule File
    'Records 1 Through 50
    Public Structure SchedNewInfo
        Public ThisDate As Date 'Sun 2
        ''' <summary>
        ''' Visitor, Home and PlayIt each have 51 Short slots, indexes 0 through 50.
        ''' </summary>
        <VBFixedArray(50)> Public Visitor() As Short
        <VBFixedArray(50)> Public Home() As Short
        <VBFixedArray(50)> Public PlayIt() As Short
        ''' <summary>
        ''' GameCode is Long, a 64-bit value in VB.NET, so each of its 51 slots takes eight bytes in
        ''' the record.
        ''' </summary>
        <VBFixedArray(50)> Public GameCode() As Long
        ''' <summary>
        ''' SeasonStart has a different bound from the other arrays: 81 slots, indexes 0 through 80.
        ''' </summary>
        <VBFixedArray(80)> Public SeasonStart() As Short
        Public PlayThrough As Date 'Mon 2
        ''' <summary>
        ''' Extra is always 5000 characters in the file record: when it is written, a shorter string
        ''' is padded with spaces and a longer one is truncated. In memory it can hold a string of
        ''' any length.
        ''' </summary>
        <VBFixedString(5000)> Public Extra As String
        ''' <summary>
        ''' Allocates the five arrays with the same bounds as their attributes. GameCode and
        ''' SeasonStart start as zeros, like the others, once this has run.
        ''' </summary>
        Public Sub Initialize()
            ReDim Visitor(50)
            ReDim Home(50)
            ReDim PlayIt(50)
            ReDim GameCode(50)
            ReDim SeasonStart(80)
        End Sub
    End Structure
    Public SchedNew As SchedNewInfo
    Public SchedNewFile As String
    ''' <summary>
    ''' The counters in this module are Integer, while the schedule counters in ScheduleBritero are
    ''' Short.
    ''' </summary>
    Public SchedNewNum As Integer
    Public SchedNewLast As Integer
    Public SchedNewLen As Integer
    Public SchedNewCurrentRecord As Integer
End Module

Module TeamBritero
    'Type TeamInfo - Renamed 11/30/03 to differentiate NONE II
    Public Structure NTeamInfo
        ''' <summary>
        ''' The fixed-length strings in this record (20, 30, 15, 3 and 25 characters) are padded or
        ''' cut to those lengths when the record is written.
        ''' </summary>
        <VBFixedString(20)> Public TeamName As String
        <VBFixedString(30)> Public Helmet As String
        Public Kolor As Short
        Public Kolor2 As Short
        Public InitialOffense As Short
        Public InitialDefense As Short
        ''' <summary>
        ''' The eighteen package and backup arrays each have 11 slots, indexes 0 through 10.
        ''' </summary>
        <VBFixedArray(10)> Public OPackage1() As Short
        <VBFixedArray(10)> Public OPackage2() As Short
        <VBFixedArray(10)> Public OPackage3() As Short
        <VBFixedArray(10)> Public OPackage4() As Short
        <VBFixedArray(10)> Public OPackage5() As Short
        <VBFixedArray(10)> Public DPackage1() As Short
        <VBFixedArray(10)> Public DPackage2() As Short
        <VBFixedArray(10)> Public DPackage3() As Short
        <VBFixedArray(10)> Public DPackage4() As Short
        <VBFixedArray(10)> Public DPackage5() As Short
        <VBFixedArray(10)> Public KOPackage() As Short
        <VBFixedArray(10)> Public PTPackage() As Short
        <VBFixedArray(10)> Public PTRetPackage() As Short
        <VBFixedArray(10)> Public KORetPackage() As Short
        <VBFixedArray(10)> Public FieldGoal() As Short
        <VBFixedArray(10)> Public OBackups() As Short
        <VBFixedArray(10)> Public DBackups() As Short
        <VBFixedArray(10)> Public SBackups() As Short
        ''' <summary>
        ''' Players has 101 Short slots, indexes 0 through 100.
        ''' </summary>
        <VBFixedArray(100)> Public Players() As Short
        <VBFixedString(15)> Public Stadium As String
        Public Hot As Short
        Public PreSpecifiedCoach As Short
        <VBFixedString(3)> Public TeamInitials As String
        ''' <summary>
        ''' NewKolor and NewKolor2 are Integer, while Kolor and Kolor2 are Short, so the record
        ''' carries both widths side by side.
        ''' </summary>
        Public NewKolor As Integer
        Public NewKolor2 As Integer
        Public League As Short
        Public TeamNumber As Short
        <VBFixedString(25)> Public Coach As String
        Public Cold As Short
        Public Precipitation As Short
        Public Wind As Short
        Public Turf As Short
        ''' <summary>
        ''' Allocates all nineteen arrays to their declared bounds. It must run on Team before any
        ''' package or player element is read, or before the record is written.
        ''' </summary>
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
    Public Team As NTeamInfo
    Public TeamLen As Integer
    Public TeamFile As String
    Public TeamNum As Integer
    Public TeamCurrentRecord As Integer
    Public TeamLastRecord As Integer
    ''' <summary>
    ''' This second set of length, file, number and record fields mirrors the Team set, so a second
    ''' team source can be tracked without disturbing the values for the first.
    ''' </summary>
    Public ImportTeamLen As Integer
    Public ImportTeamFile As String
    Public ImportTeamNum As Integer
    Public ImportTeamCurrentRecord As Integer
    Public ImportTeamLastRecord As Integer
    Public ImportFilePath As String
End Module
