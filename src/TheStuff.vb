' Shared routines for a game simulation: HTML table-cell builders, a check of a play result code
' against the distance left to the goal, per-player status aging, and defensive assignment logic.
' The assignment logic works on shared arrays: DZone (each defender's zone, slots 0 to 10),
' DSpecial (each defender's special code), OZone (each offensive player's route or zone) and
' CoverMan (the defender paired with each receiver). DefenseSpecialSelect writes DSpecial codes.
' SetCoverMan reads DSpecial and DZone to pair receivers 1 to 5 with defenders, and
' CoverageMovements2 then reads CoverMan and OZone to move one defender's zone, so SetCoverMan has
' to run first for the pairings to match the current alignment. CheckDef, CheckMove and CheckMove2
' test whether a zone is already held, and FindResultNumber pulls one field out of a
' tilde-delimited string.
Partial Module TheStuff
#Region " Public XML File Stuff "
    Private xmlStats As System.Xml.XmlDocument
#End Region
    ''' <summary>
    ''' Exchanges C(x) and C(y) in place. When the caller passes an existing Short array, the
    ''' ParamArray parameter refers to that array, so the caller sees the swap; values passed one by
    ''' one land in a new array and the swap is not seen. The value is widened to Integer in w and
    ''' narrowed back on store, so nothing is lost.
    ''' </summary>
    Public Function Swap(ByVal x As Integer, ByVal y As Integer, ByVal ParamArray C() As Short)
        Dim w As Integer
        w = C(x)
        C(x) = C(y)
        C(y) = w
    End Function

#Region " Functions for Overall Table outlook "
    ''' <summary>
    ''' Builds a data cell; a span of 0 leaves out colspan and any other value is written as is,
    ''' e.g. Td("5", 2) gives &lt;td colspan='2'&gt;5&lt;/td&gt;. The text is inserted unchanged, so
    ''' markup in s passes through.
    ''' </summary>
    Function Td(ByVal s As String, ByVal span As Short) As String
        If span = 0 Then
            Return "<td>" & s & "</td>"
        Else
            Return "<td colspan='" & span.ToString & "'>" & s & "</td>"
        End If
    End Function
    ''' <summary>
    ''' Same as Td plus a percentage width: TdW("x", 0, 25) gives &lt;td
    ''' width='25%'&gt;x&lt;/td&gt;, and with a nonzero span the colspan attribute comes before
    ''' width.
    ''' </summary>
    Function TdW(ByVal s As String, ByVal span As Short, ByVal pctW As Short) As String
        If span = 0 Then
            Return "<td width='" & pctW.ToString & "%'>" & s & "</td>"
        Else
            Return "<td colspan='" & span.ToString & "' width='" & pctW.ToString & "%'>" & s & "</td>"
        End If
    End Function
    ''' <summary>
    ''' Plain data cell, matching Td with a span of 0.
    ''' </summary>
    Function TdC(ByVal s As String) As String
        Return "<td>" & s & "</td>"
    End Function
    ''' <summary>
    ''' Header cell where 0 means leave that attribute out; with both spans set colspan comes before
    ''' rowspan, e.g. Th("Q", 2, 3) yields &lt;th colspan='2' rowspan='3'&gt;Q&lt;/th&gt;. Each
    ''' branch returns by assigning to the function name.
    ''' </summary>
    Function Th(ByVal s As String, ByVal Cspan As Short, ByVal Rspan As Short) As String
        If Cspan = 0 And Rspan = 0 Then
            Th = "<th>" & s & "</th>"
        ElseIf Cspan <> 0 And Rspan = 0 Then
            Th = "<th colspan='" & Cspan.ToString & "'>" & s & "</th>"
        ElseIf Cspan = 0 And Rspan <> 0 Then
            Th = "<th rowspan='" & Rspan.ToString & "'>" & s & "</th>"
        Else
            Th = "<th colspan='" & Cspan.ToString & "' rowspan='" & Rspan.ToString & "'>" & s & "</th>"
        End If
    End Function
#End Region
    ''' <summary>
    ''' Decides whether a result code can stand at the current field position. It returns True when
    ''' the ball carrier is the winning player or the code is not in the table below; otherwise True
    ''' only if the yards the code needs fit within the distance to the goal. The home offense,
    ''' named by h, measures that distance as 110 - YardLine and the other side as YardLine + 10.
    ''' </summary>
    Function EndLineCatch(ByVal x As Short, ByVal h As String) As Boolean
        Dim yardsneeded As Short
        If OffenseNumber(Carrier) = WinningPlayer Then
            Return True
        End If
        ' Codes are grouped by the tens of yards they require, with x added on top. Example:
        ' ResultNumber "21" with x = 3 needs 23; a home offense at YardLine 90 has 110 - 90 = 20,
        ' and 23 > 20 returns False.
        Select Case ResultNumber
            Case "11", "12", "25", "29", "36", "38", "56"
                yardsneeded = 10 + x
            Case "21", "27", "57"
                yardsneeded = 20 + x
            Case "31", "58"
                yardsneeded = 30 + x
            Case "41", "59"
                yardsneeded = 40 + x
            Case "51"
                yardsneeded = 50 + x
            Case "61"
                yardsneeded = 60 + x
            Case "71"
                yardsneeded = 70 + x
            Case "81"
                yardsneeded = 80 + x
            Case "91"
                yardsneeded = 90 + x
            Case Else
                Return True
        End Select
        ' Only OffensiveTeam is trimmed before the comparison, so h has to be passed without
        ' padding to match.
        If OffensiveTeam.Trim = h Then
            If yardsneeded > 110 - YardLine Then Return False Else Return True
        Else
            ' Visiting offense example: at YardLine 5 the limit is 15, so any code needing more
            ' than 15 yards returns False.
            If yardsneeded > YardLine + 10 Then Return False Else Return True
        End If
    End Function


    ''' <summary>
    ''' Sets the special code of defender y from selection z. Codes 1, 3 and 6 apply only when
    ''' DZone(y) is in the listed range, codes -1, 0 and 2 leave DSpecial(y) as it is, and any other
    ''' z changes nothing. Every nonzero code written here (36, 37, 43, 44, 51, 52) is in
    ''' SetCoverMan's blitzer list, so such a defender is left out of receiver coverage.
    ''' </summary>
    Public Sub DefenseSpecialSelect(ByVal y As Integer, ByVal z As Integer)
        Select Case z
            Case 1
                If DZone(y) > 7 Then DSpecial(y) = 36
            Case -1, 0, 2
                If DSpecial(y) <> 0 Then Exit Sub
                DSpecial(y) = 0
            Case 3
                If DZone(y) < 21 Or DZone(y) = 23 Or DZone(y) = 24 Then DSpecial(y) = 37
            Case 4
                DSpecial(y) = 52
            Case 5
                DSpecial(y) = 43
            Case 6
                ' Code 51 is given only to zones below 8, matching the zones 1 to 7 that
                ' CoverageMovements2 handles for its switch.
                If DZone(y) < 8 Then DSpecial(y) = 51
            Case 7
                DSpecial(y) = 44
        End Select
    End Sub

    ''' <summary>
    ''' Advances each status code in slots 1 to 200 by one step per call; slot 0 is not touched. The
    ''' chain runs B, C, D, E, F, I, J, K, L, M, Z, N, with P joining at Z and U ending at N, so a
    ''' player at B reaches N after 11 calls. Select Case evaluates each entry once, so a code moved
    ''' to Z in this call is not also moved to N. Q clears only when TimeRemaining is at least 875,
    ''' H needs that and Quarter 3 as well, and unlisted codes are kept.
    ''' </summary>
    Public Sub CheckStatus()

        For x As Short = 1 To 200
            Select Case PlayerStatus(x)
                Case "U", "Z"
                    PlayerStatus(x) = "N"
                Case "Q"
                    If TimeRemaining >= 875 Then PlayerStatus(x) = "N"
                Case "H"
                    If TimeRemaining >= 875 And Quarter = 3 Then PlayerStatus(x) = "N"
                Case "P", "M"
                    PlayerStatus(x) = "Z"
                Case "L"
                    PlayerStatus(x) = "M"
                Case "K"
                    PlayerStatus(x) = "L"
                Case "J"
                    PlayerStatus(x) = "K"
                Case "I"
                    PlayerStatus(x) = "J"
                Case "F"
                    PlayerStatus(x) = "I"
                Case "E"
                    PlayerStatus(x) = "F"
                Case "D"
                    PlayerStatus(x) = "E"
                Case "C"
                    PlayerStatus(x) = "D"
                Case "B"
                    PlayerStatus(x) = "C"
                Case Else
                    PlayerStatus(x) = PlayerStatus(x)
            End Select
        Next x
    End Sub

    ''' <summary>
    ''' True when no defender in slots 0 to 10 holds zone x; the scan stops at the first match.
    ''' </summary>
    Function CheckMove(ByVal x As Short) As Boolean
        CheckMove = True
        For y As Short = 0 To 10
            If DZone(y) = x Then
                CheckMove = False
                Exit Function
            End If
        Next y
    End Function

    ''' <summary>
    ''' Maps zone x to its paired zone (8 to 9, 9 to 23, 10 to 11, 11 to 12, 13 to 14, 14 to 24, 15
    ''' to 16, 17 to 18, 19 to 20, 21 to 22) and returns it if no defender holds it, else 0. Zones 1
    ''' to 7 and unlisted values keep x itself, because the result is reset to x after the Select.
    ''' Example: x = 9 returns 23 when no DZone equals 23. x is ByVal, so the caller's value is not
    ''' changed.
    ''' </summary>
    Function CheckMove2(ByVal x As Short) As Short
        CheckMove2 = 0
        Select Case x
            Case 1, 2, 3, 4, 5, 6, 7
                CheckMove2 = 0
            Case 8
                x = 9
            Case 9
                x = 23
            Case 10
                x = 11
            Case 11
                x = 12
            Case 13
                x = 14
            Case 14
                x = 24
            Case 15
                x = 16
            Case 17
                x = 18
            Case 19
                x = 20
            Case 21
                x = 22
        End Select
        CheckMove2 = x
        For y As Short = 0 To 10
            If DZone(y) = x Then
                CheckMove2 = 0
                Exit Function
            End If
        Next y
    End Function

    ''' <summary>
    ''' Pads to two digits for display: 7 gives "07", 12 gives "12".
    ''' </summary>
    Function AddZero(ByVal t As Short) As String
        If t < 10 Then
            AddZero = "0" & t.ToString
        Else
            AddZero = t.ToString
        End If
    End Function

    ''' <summary>
    ''' Moves defender y to zone x only if no other defender holds x and DClickedOn is 1. When the
    ''' zone is taken the routine exits before DClickedOn is cleared, so the flag stays set for the
    ''' next attempt; otherwise it is reset to 0 whether or not the move happened.
    ''' </summary>
    Public Sub CheckDef(ByVal x As Short, ByVal y As Short)

        For c As Short = 0 To 10
            If DZone(c) = x And c <> y Then Exit Sub
        Next

        If DClickedOn = 1 Then DZone(y) = x
        DClickedOn = 0
    End Sub

    ''' <summary>
    ''' BallGain is the offensive side's lead in points, forced to 0 when that side's coach file is
    ''' "HUMAN", so only the other kind of coach triggers the change. With Quarter 4 or later,
    ''' TimeRemaining of 240 or less and a positive lead, five defenders get fixed zones. Example:
    ''' home on offense leading 21 to 14 in Quarter 4 with TimeRemaining 200 gives BallGain 7, and
    ''' the zones are applied.
    ''' </summary>
    Public Sub HandsTeam(ByVal hScore As Short, ByVal vScore As Short, ByVal lblH As String)
        Dim BallGain As Short

        ' OffensiveTeam is compared untrimmed here, unlike in EndLineCatch.
        If OffensiveTeam = lblH Then

            BallGain = hScore - vScore
            If HCoachFile = "HUMAN" Then BallGain = 0

        Else

            BallGain = vScore - hScore
            If VCoachFile = "HUMAN" Then BallGain = 0

        End If
        If Quarter >= 4 And TimeRemaining <= 240 And BallGain > 0 Then
            ' These zones are written directly, without the occupancy test CheckDef applies.
            DZone(1) = 7
            DZone(7) = 1
            DZone(8) = 8
            DZone(0) = 14
            DZone(10) = 11
        End If
    End Sub


    ''' <summary>
    ''' Pairs receivers 1 to 5 with defenders. CoverMan is cleared and blitzers are marked as taken
    ''' in Booko. Each receiver's OZone then picks a group of allowed defender zones, and the first
    ''' untaken defender, scanning from 10 down to 0, whose DZone is in that group is claimed. Booko
    ''' keeps any defender from covering two receivers. Example: OZone(1) = 7 with defender 10 in
    ''' zone 11 and defender 9 in zone 16 gives CoverMan(1) = 9.
    ''' </summary>
    Sub SetCoverMan()
        Dim Booko(10) As Boolean

        ' 0 marks a receiver with no cover man; since defender 0 is also stored as 0, a pairing
        ' with defender 0 reads as unassigned to the fallback pass at the end.
        For x As Short = 0 To 5
            CoverMan(x) = 0
        Next

        For x As Short = 0 To 10
            Booko(x) = False
            ' Defenders carrying a blitz code start out taken, so they are never chosen for
            ' coverage.
            Select Case DSpecial(x)

                Case 36, 37, 43, 44, 51, 52         'Blitzers
                    Booko(x) = True
            End Select
        Next x

        ' OZone values outside every group below leave that receiver unpaired until the fallback
        ' pass.
        For x As Short = 1 To 5
            Select Case OZone(x)
                Case 2, 7, 9, 35                        'If receiver is deep middle
                    If CoverMan(x) = 0 Then
                        ' Scanning downward means the highest-numbered fitting defender wins when
                        ' several qualify.
                        For y As Short = 10 To 0 Step -1
                            If Not Booko(y) Then
                                Select Case DZone(y)
                                    Case 8, 9, 15, 16, 23   'If a MLB then cover him
                                        CoverMan(x) = y
                                        Booko(y) = True
                                        Exit For
                                End Select
                            End If
                        Next y
                    End If
                Case 8                          'If receiver is left Flat
                    If CoverMan(x) = 0 Then
                        For y As Short = 10 To 0 Step -1
                            If Not Booko(y) Then
                                Select Case DZone(y)
                                    Case 8, 9, 23
                                        CoverMan(x) = y
                                        Booko(y) = True
                                        Exit For
                                End Select
                            End If
                        Next y
                    End If
                Case 6, 10, 36                          'If receiver is strong
                    If CoverMan(x) = 0 Then
                        For y As Short = 10 To 0 Step -1
                            If Not Booko(y) Then
                                Select Case DZone(y)
                                    Case 13, 14, 17, 18, 24
                                        CoverMan(x) = y
                                        Booko(y) = True
                                        Exit For
                                End Select
                            End If
                        Next y
                    End If
                Case 1, 3, 4, 5, 27, 33, 34, 37         ' Medium
                    If CoverMan(x) = 0 Then
                        For y As Short = 10 To 0 Step -1
                            If Not Booko(y) Then
                                Select Case DZone(y)
                                    Case 10, 11, 12, 13, 14, 17, 18, 24
                                        CoverMan(x) = y
                                        Booko(y) = True
                                        Exit For
                                End Select
                            End If
                        Next y
                    End If
                Case 11, 12                             'If receiver is weak
                    If CoverMan(x) = 0 Then
                        For y As Short = 10 To 0 Step -1
                            If Not Booko(y) Then
                                Select Case DZone(y)
                                    Case 13, 14, 19, 20, 24
                                        CoverMan(x) = y
                                        Booko(y) = True
                                        Exit For
                                End Select
                            End If
                        Next y
                    End If
            End Select
        Next x

        ' Fallback: the first receiver still at 0 gets defender 10 if it is untaken, and Exit For
        ' stops there, so at most one receiver is filled this way.
        For x As Short = 1 To 5
            If CoverMan(x) = 0 Then
                If Not Booko(10) Then
                    CoverMan(x) = 10
                    Booko(10) = True
                    Exit For
                End If
            End If
        Next x

    End Sub


    ''' <summary>
    ''' True when some defender other than M holds zone z; finishing the loop without a match
    ''' returns the Boolean default, False. The parameters are untyped, so the comparisons are
    ''' resolved at run time.
    ''' </summary>
    Function ZoneChecker2(ByVal z, ByVal M, ByVal k) As Boolean
        For j As Integer = 0 To 10
            If j <> M Then
                If DZone(j) = z Then
                    ZoneChecker2 = True
                    Exit Function
                End If
            End If
        Next j
    End Function
    ''' <summary>
    ''' Moves defender M's zone to follow the receiver it is paired with in CoverMan. The mode vg2
    ''' is the defending side's setting (VDefCover when the home team has the ball, otherwise
    ''' HDefCover), replaced by DSpecial(M) - 30 when that code is 30 to 33. Modes other than 0 and
    ''' 3 follow receivers 1 and 2, mode 1 also follows 3 to 5, and mode 3 sets fixed corner zones.
    ''' Each target is a pair of zones: the first if no other defender holds it, else the second if
    ''' free, else no move.
    ''' </summary>
    Sub CoverageMovements2(ByVal M As Integer)

        Dim vg2, Clip As Integer

        Dim CanGo As Integer
        Dim NewZone As Integer

        Dim MoveTo1, MoveTo2, MoveOut As Integer

        MoveTo1 = 0
        MoveTo2 = 0

        If OffensiveTeam = HomeTeamName Then
            If YardLine >= 80 Then Clip = 1
            vg2 = VDefCover
        Else
            If YardLine <= 20 Then Clip = 1
            vg2 = HDefCover
        End If

        ' Example: DSpecial(M) = 31 forces mode 1 for this defender whatever the team setting.
        If DSpecial(M) >= 30 And DSpecial(M) < 34 Then
            vg2 = DSpecial(M) - 30
        End If

        If vg2 <> 0 And vg2 <> 3 Then
            If M = CoverMan(1) Then
                Select Case OZone(1)
                    Case 38, 39
                        MoveTo1 = 10        'Switch
                        MoveTo2 = 12
                    Case 7, 8, 9, 17, 18, 35
                        MoveTo1 = 15        'Post
                        MoveTo2 = 16
                    Case 19, 20, 21, 22
                        MoveTo1 = 17        'Curl
                        MoveTo2 = 18
                    Case 25, 26
                        MoveTo1 = 21        'Zig
                        MoveTo2 = 22
                    Case 13, 14
                        MoveTo1 = 8         'Flat
                        MoveTo2 = 23
                End Select
                ' Example: OZone(1) = 19 targets 17 then 18; with another defender in 17 and none
                ' in 18, DZone(M) becomes 18, but only if DZone(M) is above 7, so defenders in
                ' zones 1 to 7 stay put in these blocks.
                If MoveTo1 <> 0 Then
                    CanGo = 0               'move to zone 1
                    NewZone = MoveTo1
                    If ZoneChecker2(NewZone, M, CanGo) = True Then
                        CanGo = 0           'zone not available
                        NewZone = MoveTo2   '   try zone 2
                        If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                    Else
                        CanGo = 1
                    End If
                    If CanGo = 1 And DZone(M) > 7 Then DZone(M) = NewZone
                End If
                ' The targets are cleared after each block so a later block whose Select matches
                ' nothing cannot reuse them.
                MoveTo1 = 0
                MoveTo2 = 0
            End If

            If M = CoverMan(2) Then
                Select Case OZone(2)
                    Case 38, 39
                        MoveTo1 = 10        'Switch
                        MoveTo2 = 12
                    Case 10, 11, 12, 23, 24
                        MoveTo1 = 19        'Sneak
                        MoveTo2 = 20
                    Case 19, 20, 21, 22, 36
                        MoveTo1 = 17        'Curl
                        MoveTo2 = 18
                    Case 25, 26
                        MoveTo1 = 21        'Zig
                        MoveTo2 = 22
                    Case 15, 16
                        MoveTo1 = 14        'Post
                        MoveTo2 = 24
                End Select
                If MoveTo1 <> 0 Then
                    CanGo = 0               'move to zone 1
                    NewZone = MoveTo1
                    If ZoneChecker2(NewZone, M, CanGo) = True Then
                        CanGo = 0           'zone not available
                        NewZone = MoveTo2   '   try zone 2
                        If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                    Else
                        CanGo = 1
                    End If
                    If CanGo = 1 And DZone(M) > 7 Then DZone(M) = NewZone
                End If
                MoveTo1 = 0
                MoveTo2 = 0
            End If
        End If

        If vg2 = 1 Then

            If M = CoverMan(3) Then
                Select Case OZone(3)
                    Case 38, 39
                        MoveTo1 = 10        'Switch
                        MoveTo2 = 12
                    Case 10, 11, 12, 23, 24
                        MoveTo1 = 19        'Sneak
                        MoveTo2 = 20
                    Case 19, 20, 21, 22, 36
                        MoveTo1 = 17        'Curl
                        MoveTo2 = 18
                    Case 25, 26
                        MoveTo1 = 21        'Zig
                        MoveTo2 = 22
                    Case 17, 18
                        MoveTo1 = 15        'Fold
                        MoveTo2 = 16
                    Case 15, 16
                        MoveTo1 = 14        'Post
                        MoveTo2 = 24
                End Select
                If MoveTo1 <> 0 Then
                    CanGo = 0               'move to zone 1
                    NewZone = MoveTo1
                    If ZoneChecker2(NewZone, M, CanGo) = True Then
                        CanGo = 0           'zone not available
                        NewZone = MoveTo2   '   try zone 2
                        If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                    Else
                        CanGo = 1
                    End If
                    If CanGo = 1 And DZone(M) > 7 Then DZone(M) = NewZone
                End If
                MoveTo1 = 0
                MoveTo2 = 0
            End If

            If M = CoverMan(4) Then
                Select Case OZone(4)
                    Case 4, 5, 6, 10, 11, 12, 15, 16, 27, 36
                        MoveTo1 = 14        'Post
                        MoveTo2 = 24
                    Case 19, 20, 21, 22
                        MoveTo1 = 17        'Curl
                        MoveTo2 = 18
                    Case 33, 34, 38, 39
                        MoveTo1 = 10        'Switch
                        MoveTo2 = 12
                    Case 23, 24
                        MoveTo1 = 19        'Sneak
                        MoveTo2 = 20
                    Case 17, 18
                        MoveTo1 = 15        'Fold
                        MoveTo2 = 16
                    Case 2, 3, 7, 8, 9, 13, 14, 35
                        MoveTo1 = 8         'Flat
                        MoveTo2 = 23
                End Select
                If MoveTo1 <> 0 Then
                    CanGo = 0               'move to zone 1
                    NewZone = MoveTo1
                    If ZoneChecker2(NewZone, M, CanGo) = True Then
                        CanGo = 0           'zone not available
                        NewZone = MoveTo2   '   try zone 2
                        If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                    Else
                        CanGo = 1
                    End If
                    If CanGo = 1 And DZone(M) > 7 Then DZone(M) = NewZone
                End If
                MoveTo1 = 0
                MoveTo2 = 0
            End If

            If M = CoverMan(5) Then
                Select Case OZone(5)
                    Case 2, 3, 4, 7, 8, 9, 13, 14, 27, 35
                        MoveTo1 = 8         'Flat
                        MoveTo2 = 23
                    Case 19, 20, 21, 22
                        MoveTo1 = 17        'Curl
                        MoveTo2 = 18
                    Case 33, 34, 38, 39
                        MoveTo1 = 10        'Switch
                        MoveTo2 = 12
                    Case 17, 18
                        MoveTo1 = 15        'Fold
                        MoveTo2 = 16
                    Case 23, 24
                        MoveTo1 = 19        'Sneak
                        MoveTo2 = 20
                    Case 5, 6, 10, 11, 12, 15, 16, 36
                        MoveTo1 = 14        'Post
                        MoveTo2 = 24
                End Select
                If MoveTo1 <> 0 Then
                    CanGo = 0               'move to zone 1
                    NewZone = MoveTo1
                    If ZoneChecker2(NewZone, M, CanGo) = True Then
                        CanGo = 0           'zone not available
                        NewZone = MoveTo2   '   try zone 2
                        If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                    Else
                        CanGo = 1
                    End If
                    If CanGo = 1 And DZone(M) > 7 Then DZone(M) = NewZone
                End If
                MoveTo1 = 0
                MoveTo2 = 0
            End If
        End If

        ' Mode 3 writes slots 9 and 5 on every call regardless of M, so running the routine for
        ' each defender keeps reapplying them.
        If vg2 = 3 Then
            DZone(9) = 22           'LCB to strong corner
            DZone(5) = 17           'RCB to weak corner

            If DFormation = 11 Then                         'Over Blitz
                ' Int(Rnd(1) * 3 + 1) yields 1, 2 or 3 with equal chance. The roll happens on
                ' every call, so when the routine runs for several defenders, slots 6 and 4 keep
                ' the last call's roll, and the OZone checks below can then replace one or both.
                Select Case Int(Rnd(1) * 3 + 1)
                    Case 1
                        DZone(6) = 18
                        DZone(4) = 20
                    Case 2
                        DZone(6) = 16
                        DZone(4) = 18
                    Case 3
                        DZone(6) = 16
                        DZone(4) = 20
                End Select

                If OZone(1) = 14 Then DZone(6) = 8          'Slot Flat Help

                If OZone(2) = 16 Then DZone(4) = 14         'Post Help

            End If

            If DZone(M) > 7 And DZone(M) < 15 Then

                Select Case MoveOut
                    Case 3      'Bunch
                        MoveTo1 = 3
                        MoveTo2 = 1
                    Case 4      'Double Pose
                        MoveTo1 = 14
                        MoveTo2 = 20
                    Case 5      'Triple Tight
                        MoveTo1 = 10
                        MoveTo2 = 18
                    Case 6      'Triple Right Closed no H back
                        MoveTo1 = 8
                        MoveTo2 = 16
                End Select

                If MoveTo1 <> 0 Then
                    CanGo = 0               'move to zone 1
                    NewZone = MoveTo1
                    If ZoneChecker2(NewZone, M, CanGo) = True Then
                        CanGo = 0           'zone not available
                        NewZone = MoveTo2   '   try zone 2
                        If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                    Else
                        CanGo = 1
                    End If
                    If CanGo = 1 Then DZone(M) = NewZone
                End If
                MoveTo1 = 0
                MoveTo2 = 0
            End If
        End If
        '------------------------------------------------------------------
        Select Case M
            ' Defender 5 with code 44 follows OZone(0), and with codes 34 and 35 follows OZone(4)
            ' or OZone(5). These moves have no DZone(M) > 7 condition, so they can move a defender
            ' out of zones 1 to 7.
            Case 5
                Select Case DSpecial(5)
                    Case 44
                        Select Case OZone(0)
                            Case 1, 4, 27, 37
                                MoveTo1 = 10        'curl
                                MoveTo2 = 4         'cushion
                            Case 13, 14
                                MoveTo1 = 8         'Flat
                                MoveTo2 = 1         'Fat Flat
                            Case 15, 16
                                MoveTo1 = 14        'Post
                                MoveTo2 = 7         'Over Post
                        End Select
                        If MoveTo1 <> 0 Then
                            CanGo = 0               'move to zone 1
                            NewZone = MoveTo1
                            If ZoneChecker2(NewZone, M, CanGo) = True Then
                                CanGo = 0           'zone not available
                                NewZone = MoveTo2   '   try zone 2
                                If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                            Else
                                CanGo = 1
                            End If
                            If CanGo = 1 Then DZone(M) = NewZone
                        End If
                        MoveTo1 = 0
                        MoveTo2 = 0
                    Case 34, 35
                        ' Example: DSpecial(5) = 35 reads OZone(5).
                        Select Case OZone(DSpecial(5) - 30)
                            Case 4, 5, 6, 36
                                MoveTo1 = 5
                                MoveTo2 = 4
                            Case 2, 3, 35
                                MoveTo1 = 3         'Switch
                                MoveTo2 = 4
                            Case 7, 8, 9, 13, 14, 17, 18
                                MoveTo1 = 8         'Flat
                                MoveTo2 = 1
                            Case 19, 20, 21, 22, 33, 34     'Curl
                                MoveTo1 = 4
                                MoveTo2 = 12
                                ' With DFormation 7 only the first curl target changes to 10; the
                                ' fallback stays 12.
                                If DFormation = 7 Then                          'Nose Back
                                    MoveTo1 = 10
                                End If
                            Case 10, 11, 12, 15, 16, 23, 24
                                MoveTo1 = 14
                                MoveTo2 = 7         'Sneak for deep zone if they go out
                        End Select
                        If MoveTo1 <> 0 Then
                            CanGo = 0               'move to zone 1
                            NewZone = MoveTo1
                            If ZoneChecker2(NewZone, M, CanGo) = True Then
                                CanGo = 0           'zone not available
                                NewZone = MoveTo2   '   try zone 2
                                If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                            Else
                                CanGo = 1
                            End If
                            If CanGo = 1 Then DZone(M) = NewZone
                        End If
                        MoveTo1 = 0
                        MoveTo2 = 0
                End Select
            ' Defender 10 with codes 38 to 42 follows receiver DSpecial(10) - 37, so 38 reads
            ' OZone(1) and 42 reads OZone(5); unlike defender 5's moves, this one keeps the
            ' DZone(M) > 7 condition.
            Case 10
                Select Case DSpecial(10)
                    Case 38, 39, 40, 41, 42
                        Select Case OZone(DSpecial(10) - 37)
                            Case 17, 18                     'Fold
                                MoveTo1 = 15
                                MoveTo2 = 16
                            Case 2, 3, 4, 5, 6, 19, 20, 21, 22, 35, 36  'zig/curl
                                MoveTo1 = 17
                                MoveTo2 = 18
                            Case 38, 39                     'Switch
                                MoveTo1 = 10
                                MoveTo2 = 12
                            Case 23, 24                     'Sneak
                                MoveTo1 = 19
                                MoveTo2 = 20
                            Case 25, 26                     'Zig
                                MoveTo1 = 21
                                MoveTo2 = 22
                            Case 13, 14                     'Flat
                                MoveTo1 = 8
                                MoveTo2 = 23
                            Case 15, 16                     'Post
                                MoveTo1 = 14
                                MoveTo2 = 24
                        End Select
                        If MoveTo1 <> 0 Then
                            CanGo = 0               'move to zone 1
                            NewZone = MoveTo1
                            If ZoneChecker2(NewZone, M, CanGo) = True Then
                                CanGo = 0           'zone not available
                                NewZone = MoveTo2   '   try zone 2
                                If ZoneChecker2(NewZone, M, CanGo) = False Then CanGo = 1
                            Else
                                CanGo = 1
                            End If
                            If CanGo = 1 And DZone(M) > 7 Then DZone(M) = NewZone
                        End If
                        MoveTo1 = 0
                        MoveTo2 = 0
                End Select
        End Select
        ' Code 51 trades zones with a neighbor, using vg2 as the temporary. A defender in zones 1
        ' to 4 swaps with whoever holds the next zone up, and one in 5 to 7 with whoever holds the
        ' next zone down; the direction is fixed by the starting zone. The loop keeps comparing
        ' against the updated DZone(M), so later slots can chain the move: M in 2 swaps with a
        ' defender in 3, and a higher slot holding 4 then swaps again, leaving M in 4.
        If DSpecial(M) = 51 Then        ' want to switch
            Select Case DZone(M)
                Case 1, 2, 3, 4                     'Fat Flat LOS  
                    For j As Integer = 0 To 10
                        If DZone(j) = DZone(M) + 1 Then                        'switch at 6.4
                            vg2 = DZone(j)
                            DZone(j) = DZone(M)
                            DZone(M) = vg2
                        End If
                    Next j
                Case 5, 6, 7                    'Deep Flat
                    For j As Integer = 0 To 10
                        If DZone(j) = DZone(M) - 1 Then                          'switch at 8.4
                            vg2 = DZone(j)
                            DZone(j) = DZone(M)
                            DZone(M) = vg2
                        End If
                    Next j
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns field d (0 to 12) of s, where each field ends with "~". x marks the start of the
    ''' current field and c counts characters until a tilde closes it. Example: for "a~bb~..." the
    ''' first tilde gives field 0 = "a" and x = 2, and the second gives field 1 = "bb" and x = 5.
    ''' Only the first 13 fields are kept, and anything after the thirteenth tilde is ignored.
    ''' </summary>
    Function FindResultNumber(ByVal w As Short, ByVal s As String, ByVal d As Short) As String
        Dim x, y, c As Short
        Dim Tabby(12) As String
        x = 0
        c = 0
        y = -1
        ' The loop exits only after 13 tildes; past the end of s Mid returns an empty string, so a
        ' string with fewer tildes never meets the exit test.
        Do
            c = c + 1
            If Mid(s, x + c, 1) = "~" Then
                y = y + 1
                Tabby(y) = Mid(s, x + 1, c - 1)
                x = x + c
                c = 0
            End If
        Loop Until y = 12
        Return (Tabby(d))
    End Function

End Module
