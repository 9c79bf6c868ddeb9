''' <summary>
''' Defines the fixed-layout record of head coach settings and holds one shared copy of it, with
''' module-level integers for file and record tracking. The VBFixedString and VBFixedArray
''' attributes give each record a constant size for Visual Basic file I/O. Coach.Initialize must run
''' before its arrays are touched.
''' </summary>
Module CoachOldBritero
    'Coach Decl

    'Head Coach File (Offense/Defense nr. CoachInfo)
    'Coach("012") = File nr.(2=second record actually)


    Public Structure CoachInfo
        Dim PassWord1 As Short
        Dim DefaultOffense As Short
        Dim DefaultDefense As Short
        Dim DegreeOfLatitude As Short
        Dim LongYdgOffQ1 As Short
        Dim LongYdgOffQ2 As Short
        Dim LongYdgOffQ3 As Short
        Dim ShortYdgOffQ1 As Short
        Dim ShortYdgOffQ2 As Short
        Dim ShortYdgOffQ4 As Short
        Dim PassWord2 As Short
        ''' <summary>
        ''' A bound of 20 means indexes 0 to 20, so 21 values are stored.
        ''' </summary>
        <VBFixedArray(20)> Dim Favorite() As Short
        Dim CallFavorite As Short
        Dim PassWord3 As Short
        <VBFixedArray(20)> Dim NotFavorite() As Short
        Dim CallNotFavorite As Short
        Dim PassWord4 As Short
        Dim ThrowDeep As Short
        Dim OffStyle As Short
        Dim DistributeBall As Short
        Dim OffSubstitute As Short
        Dim PreventDefenseClose As Short
        Dim PreventDefenseAhead As Short
        Dim PreventDefenseBehind As Short
        Dim ShortYdgDefClose As Short
        Dim ShortYdgDefAhead As Short
        Dim ShortYdgDefBehind As Short
        Dim PassWord5 As Short
        Dim UsePreventDefense As Short
        Dim DefStyle As Short
        Dim UseKey2Team As Short
        Dim DefSubstitute As Short
        Dim PrimaryCover As Short
        Dim PassWord6 As Short
        Dim PassWord7 As Short
        ''' <summary>
        ''' Stored as exactly 15 characters in the record.
        ''' </summary>
        <VBFixedString(15)> Dim CoachName As String 'Limit 15 Letters
        Dim Runner1 As Short
        Dim Runner2 As Short
        Dim Runner3 As Short
        Dim RunFreq1 As Short
        Dim RunFreq2 As Short
        Dim RunFreq3 As Short
        Dim Receiver1 As Short
        Dim Receiver2 As Short
        Dim Receiver3 As Short
        Dim RecFreq1 As Short
        Dim RecFreq2 As Short
        Dim RecFreq3 As Short
        'Next are added 5/3/95
        Dim Runner4 As Short
        Dim RunFreq4 As Short
        Dim Receiver4 As Short
        Dim RecFreq4 As Short
        Dim Receiver5 As Short
        Dim RecFreq5 As Short
        Dim Receiver6 As Short
        Dim RecFreq6 As Short
        Dim Receiver7 As Short
        Dim RecFreq7 As Short
        Dim Receiver8 As Short
        Dim RecFreq8 As Short
        <VBFixedString(10)> Dim Extra As String 'should be 10 spaces
        Dim LeagueForThisTeam As Short
        <VBFixedString(10)> Dim LeagueName As String 'Should be 10 spaces
        <VBFixedString(20)> Dim TeamName As String 'Should be 20 spaces... for coach (or coach name if no team exists yet)
        Dim TeamRecordForThisTeam As Short
        ''' <summary>
        ''' Bounds 0 to 3, so it holds four values.
        ''' </summary>
        <VBFixedArray(3)> Dim CoveragePct() As Short
        Dim PassWord8 As Short

        ''' <summary>
        ''' Array fields of a Structure start as Nothing, so this must be called before indexing
        ''' them. Each ReDim uses the same upper bound as its VBFixedArray attribute, keeping the
        ''' arrays the size the record layout expects.
        ''' </summary>
        Public Sub Initialize()
            ReDim Favorite(20)
            ReDim NotFavorite(20)
            ReDim CoveragePct(3)
        End Sub
    End Structure

    ''' <summary>
    ''' Shared instance whose arrays stay Nothing until Coach.Initialize is called.
    ''' </summary>
    Public Coach As CoachInfo
    Public CoachLen As Integer
    Public CoachFile As String
    Public CoachNum As Integer
    Public CoachCurrentRecord As Integer
    Public CoachLastRecord As Integer

End Module
