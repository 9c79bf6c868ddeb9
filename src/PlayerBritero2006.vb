' Describes one player record, PlayerInfo2, and the shared state for reading player files: the
' current Player, the record length, the file name, the count and record positions, plus two
' parallel sets of import lists, paths, years and counters. Every field has a fixed width, so the
' record can be read or written as one fixed-length block and located by its record number. The
' ratings, statistics and survey arrays stay Nothing until Initialize allocates them, so
' Initialize must run before a Player is read into or used. Each text field is padded with spaces
' to its width, so comparisons on these fields need trimming.
Option Strict Off
Option Explicit On
Module PlayerBritero2006
	' 2006 Change to 2007 Augmented
	
	' 2004 Make a settings file for PlayerInfo
	
	' 0012 Once
    Public PlayerLen As Integer
    ''' <summary>
    ''' RecordLen is a Short, so a record length above 32767 does not fit here, while PlayerLen is
    ''' an Integer.
    ''' </summary>
    Public RecordLen As Short

    Public PlayerFile As String
    Public PlayerNum As Integer
    Public PlayerCurrentRecord As Integer
    Public PlayerLastRecord As Integer
    ''' <summary>
    ''' Both lists hold 3001 slots, 0 through 3000, and share the same bound, so a name and its code
    ''' can share an index.
    ''' </summary>
    Public ImportPlayerList(3000) As String
    Public ImportPlayerCodeList(3000) As String
    Public ImportPlayerFile As String
    Public ImportPlayerNum As Integer
    Public ImportPlayerCurrentRecord As Integer
    Public ImportPlayerLastRecord As Integer
    Public ImportPlayerPath As String
    ''' <summary>
    ''' A second import set with the same members and bounds as the first, so two sources can be
    ''' loaded side by side.
    ''' </summary>
    Public ImportPlayerFile2 As String
    Public ImportPlayerNum2 As Integer
    Public ImportPlayerCurrentRecord2 As Integer
    Public ImportPlayerLastRecord2 As Integer
    Public ImportPlayerPath2 As String
    Public ImportPlayerYear As String
    Public ImportPlayer2Year As String
    Public ImportPlayerList2(3000) As String
    Public ImportPlayerCodeList2(3000) As String

    Public Structure PlayerInfo2
        <VBFixedString(20)> Dim FirstName As String
        <VBFixedString(20)> Dim LastName As String
        <VBFixedString(20)> Dim Nickname As String
        <VBFixedString(3)> Dim Position1 As String
        <VBFixedString(3)> Dim Position2 As String
        <VBFixedString(3)> Dim Position3 As String
        <VBFixedString(3)> Dim Position4 As String
        <VBFixedString(3)> Dim Position5 As String
        <VBFixedString(3)> Dim Position6 As String
        <VBFixedString(3)> Dim Position7 As String
        <VBFixedString(3)> Dim Position8 As String
        <VBFixedString(3)> Dim Position9 As String
        ''' <summary>
        ''' Age is stored as two characters of text, so a numeric age is kept as its digits and must
        ''' be converted when read.
        ''' </summary>
        <VBFixedString(2)> Dim Age As String  'NOTE: Version 6 Age was not stored as a character
        <VBFixedString(2)> Dim Injury As String 'NOTE: Version 6 string technically not in record
        ''' <summary>
        ''' Each rating table has an upper bound of 12, giving thirteen slots, 0 through 12.
        ''' </summary>
        <VBFixedArray(12)> Dim RatingA() As Short
        <VBFixedArray(12)> Dim RatingB() As Short
        <VBFixedArray(12)> Dim RatingC() As Short
        <VBFixedArray(12)> Dim RatingD() As Short
        <VBFixedArray(12)> Dim RatingE() As Short
        <VBFixedArray(12)> Dim RatingX() As Short 'Passing vs. Pass Coverage
        ''' <summary>
        ''' The KR, PR, KC and PC fields and the related letter and long fields are short text
        ''' rather than numbers, so arithmetic on them needs a conversion first.
        ''' </summary>
        <VBFixedString(2)> Dim KRRating As String
        <VBFixedString(1)> Dim KRLetter As String
        <VBFixedString(2)> Dim KRLong As String
        <VBFixedString(2)> Dim PRRating As String
        <VBFixedString(1)> Dim PRLetter As String
        <VBFixedString(2)> Dim PRLong As String
        <VBFixedString(2)> Dim PRFairCatch As String
        <VBFixedString(2)> Dim KCRating As String
        <VBFixedString(1)> Dim KCLetter As String
        <VBFixedString(2)> Dim PCRating As String
        <VBFixedString(1)> Dim PCLetter As String
        <VBFixedString(1)> Dim RetLetter As String
        <VBFixedString(2)> Dim RetLong As String
        <VBFixedString(2)> Dim Audible As String
        <VBFixedString(2)> Dim Interception As String
        <VBFixedString(2)> Dim Fatigue As String
        <VBFixedString(1)> Dim League1Status As String
        <VBFixedString(1)> Dim League2Status As String
        <VBFixedString(1)> Dim League3Status As String
        <VBFixedString(1)> Dim League4Status As String
        <VBFixedString(1)> Dim League5Status As String
        ''' <summary>
        ''' This code is eight characters wide; together with IDCodeNew, RetroID and RetroID2018,
        ''' the record carries several identifier fields of different widths.
        ''' </summary>
        <VBFixedString(8)> Dim CodeNumber As String
        <VBFixedString(2)> Dim Speed As String
        'NEW ATTRIBUTES for version 1.5
        <VBFixedString(100)> Dim Adjective As String
        <VBFixedString(3)> Dim NFLTeam As String
        <VBFixedString(2)> Dim RunFrequency As String 'Run Frequency for Audible
        <VBFixedString(2)> Dim PassFrequency As String 'Pass Frequency for Audible
        <VBFixedString(2)> Dim Fumble As String 'Fumble Frequency for OB runners
        <VBFixedString(2)> Dim LongFreq As String
        <VBFixedString(2)> Dim LongFreqKO As String
        <VBFixedString(2)> Dim LongFreqPT As String
        <VBFixedString(2)> Dim CardLink As String
        <VBFixedString(1)> Dim Draft As String
        <VBFixedString(1)> Dim Mudder As String
        <VBFixedString(4)> Dim Salary1 As String
        <VBFixedString(4)> Dim Salary2 As String
        <VBFixedString(4)> Dim Salary3 As String
        <VBFixedString(4)> Dim Salary4 As String
        <VBFixedString(4)> Dim Salary5 As String
        <VBFixedString(2)> Dim Uniform As String
        ''' <summary>
        ''' The statistic arrays have an upper bound of 20, giving twenty-one slots, except
        ''' TeamStats at 41, PFFStats2 at 21 and FutureStats3 at 19.
        ''' </summary>
        <VBFixedArray(20)> Dim PassStats() As Short
        <VBFixedArray(20)> Dim RushStats() As Short
        <VBFixedArray(20)> Dim RecStats() As Short
        <VBFixedArray(20)> Dim DefStats() As Short
        <VBFixedArray(20)> Dim PuntStats() As Short
        <VBFixedArray(20)> Dim KickStats() As Short
        <VBFixedArray(20)> Dim PuntRetStats() As Short
        <VBFixedArray(20)> Dim KickRetStats() As Short
        <VBFixedArray(20)> Dim GeneralStats() As Short
        <VBFixedArray(41)> Dim TeamStats() As Short
        <VBFixedArray(20)> Dim PFFStats() As Short
        <VBFixedArray(21)> Dim PFFStats2() As Short
        <VBFixedArray(19)> Dim FutureStats3() As Short
        <VBFixedString(2)> Dim FGLong As String
        Dim StatsRead As Short
        ''' <summary>
        ''' These are Singles of four bytes per slot, against two for the Short arrays, so the 21
        ''' slots take 84 bytes of the record.
        ''' </summary>
        <VBFixedArray(20)> Dim LeagueStats() As Single

        <VBFixedString(9)> Dim RetroID As String

        <VBFixedArray(12)> Dim Rating2A() As Short

        <VBFixedArray(12)> Dim Rating2B() As Short

        <VBFixedArray(12)> Dim Rating2C() As Short

        <VBFixedArray(12)> Dim Rating2D() As Short

        <VBFixedArray(12)> Dim Rating2E() As Short

        <VBFixedString(4)> Dim SecondaryPosition As String

        <VBFixedString(300)> Dim Notes As String

        <VBFixedArray(6)> Dim Survey() As Short

        <VBFixedString(2)> Dim Experience As String 'Years of Experience
        <VBFixedString(2)> Dim DOBMonth As String 'Date of Birth Information
        <VBFixedString(2)> Dim DOBDay As String
        <VBFixedString(4)> Dim DOBYear As String
        <VBFixedString(20)> Dim IDCodeNew As String
        <VBFixedString(4)> Dim Season As String
        Dim Height As Short
        Dim Weight As Short
        Dim NonQBPassRat As Short
        <VBFixedString(8)> Dim RetroID2018 As String
        ''' <summary>
        ''' Extra pads the record ahead of Version, so Version keeps a fixed offset at the very end;
        ''' a new field taken from Extra must shrink it by the same width to keep both the record
        ''' length and that offset unchanged.
        ''' </summary>
        <VBFixedString(4409)> Dim Extra As String
        <VBFixedString(10)> Dim Version As String

        ''' <summary>
        ''' Each ReDim uses the same upper bound as the field's VBFixedArray attribute, so the
        ''' allocated arrays match the declared record layout, and a new array field needs a
        ''' matching line here.
        ''' </summary>
        Public Sub Initialize()
            ReDim RatingA(12)
            ReDim RatingB(12)
            ReDim RatingC(12)
            ReDim RatingD(12)
            ReDim RatingE(12)
            ReDim RatingX(12)
            ReDim PassStats(20)
            ReDim RushStats(20)
            ReDim RecStats(20)
            ReDim DefStats(20)
            ReDim PuntStats(20)
            ReDim KickStats(20)
            ReDim PuntRetStats(20)
            ReDim KickRetStats(20)
            ReDim GeneralStats(20)
            ReDim TeamStats(41)
            ReDim PFFStats(20)
            ReDim PFFStats2(21)
            ReDim FutureStats3(19)
            ReDim LeagueStats(20)
            ReDim Rating2A(12)
            ReDim Rating2B(12)
            ReDim Rating2C(12)
            ReDim Rating2D(12)
            ReDim Rating2E(12)
            ReDim Survey(6)
        End Sub
    End Structure

    Public Player As PlayerInfo2

End Module
