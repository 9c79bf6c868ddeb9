' Turns numbered slot indexes into screen coordinates scaled to a given size, pads strings to a
' column width, and fills the shared offensive-play variables for the current roll. The four
' location functions share one pattern: they divide a size by a fixed reference extent (1200
' horizontally, 1101 vertically) and multiply the slot's reference coordinate by that ratio, with
' unknown slots mapping to 0. MoveOffense takes the play from one of three sources: a
' caller-supplied string grid when the offense is the remote side, the offensive team's coach XML,
' or a record in an open random-access play file. It writes PlayType, IntendedReceiver, BeginS,
' OffPlayer, OffRating, AttackedZone, DefRating, Carrier and OZone for the code that runs next. It
' relies on D20, OffensiveTeam, the coach settings and the open file numbers being set beforehand.
Partial Module TheStuff
    ''' <summary>
    ''' Returns the spaces needed to pad s out to L characters: s = "ABC" with L = 10 gives 7
    ''' spaces, and an exact fit gives an empty string. When s is longer than L, the negative count
    ''' makes Space throw, and the handler returns a single space so adjacent columns stay
    ''' separated.
    ''' </summary>
    Public Function Spc(ByVal s As String, ByVal L As Short) As String '=====================================
        Try
            Spc = Space(L - Len(s))
        Catch e As Exception
            Spc = Space(1)
        End Try
    End Function
    Public Function DLocX(ByVal sz As Integer, ByVal z As Short) As Integer '=====================================================
        Dim n As Single
        ' Ratio of the requested width to the 1200-unit reference; every case below multiplies a
        ' reference x by it. Example: sz = 600 and z = 3 give 0.5 * 465 = 232.5, which CInt rounds
        ' to the even 232.
        n = CSng(sz / 1200)
        ' Slots 1-7 and 8-14 share the same seven x values, so they form two rows of seven
        ' columns; 15-20, 21-22 and 23-24 use their own spacing.
        Select Case z
            Case 1, 8
                DLocX = CInt(n * 200)
            Case 2, 9
                DLocX = CInt(n * 330)
            Case 3, 10
                DLocX = CInt(n * 465)
            Case 4, 11
                DLocX = CInt(n * 600)
            Case 5, 12
                DLocX = CInt(n * 740)
            Case 6, 13
                DLocX = CInt(n * 870)
            Case 7, 14
                DLocX = CInt(n * 1010)
            Case 23
                DLocX = CInt(n * 90)
            Case 24
                DLocX = CInt(n * 1130)

            Case 15
                DLocX = CInt(n * 100)
            Case 16
                DLocX = CInt(n * 290)
            Case 17
                DLocX = CInt(n * 500)
            Case 18
                DLocX = CInt(n * 690)
            Case 19
                DLocX = CInt(n * 890)
            Case 20
                DLocX = CInt(n * 1080)

            Case 21
                DLocX = CInt(n * 350)
            Case 22
                DLocX = CInt(n * 810)

            ' Any slot outside 1-24 is placed at 0.
            Case Else
                DLocX = 0
        End Select
    End Function
    Public Function DLocY(ByVal sz As Integer, ByVal z As Short) As Integer '=====================================================
        Dim n As Single
        ' The vertical reference extent is 1101 rather than 1200, so DLocX and DLocY scale
        ' independently; with sz = 1101 the ratio is 1 and the reference values come back
        ' unchanged.
        n = CSng(sz / 1101)
        ' Rows are chosen by slot group: 1-7 at 495, 8-14 at 345, 23-24 at 320, 15-20 at 200 and
        ' 21-22 at 65, matching the column groups in DLocX.
        Select Case z
            Case 1, 2, 3, 4, 5, 6, 7
                DLocY = CInt(n * 495)
            Case 8, 9, 10, 11, 12, 13, 14
                DLocY = CInt(n * 345)
            Case 23, 24
                DLocY = CInt(n * 320)

            Case 15, 16, 17, 18, 19, 20
                DLocY = CInt(n * 200)
            Case 21, 22
                DLocY = CInt(n * 65)
            Case Else
                DLocY = 0
        End Select
    End Function
    Public Function OLocX(ByVal sz As Integer, ByVal z As Short) As Integer '==================================================
        Dim n As Single
        n = CSng(sz / 1200)
        ' Covers slots 1-50, and many slots share one x value and differ only in OLocY. Slots 40,
        ' 41 and 47-49 fall to Case Else here, although OLocY still gives 41 and 47-49 a row.
        Select Case z
            Case 1, 4, 27, 30, 37, 44, 50
                OLocX = CInt(n * 600)
            Case 2, 28, 35, 42
                OLocX = CInt(n * 330)
            Case 3, 19, 29, 43
                OLocX = CInt(n * 465)
            Case 5, 31, 45
                OLocX = CInt(n * 740)
            Case 22
                OLocX = CInt(n * 765)
            Case 6, 32, 36, 46
                OLocX = CInt(n * 870)
            Case 7, 9, 13, 14, 17
                OLocX = CInt(n * 60)
            Case 11, 12, 15, 16, 24
                OLocX = CInt(n * 1110)
            Case 8, 18, 25
                OLocX = CInt(n * 190)
            Case 10, 23, 26
                OLocX = CInt(n * 985)
            Case 20, 33, 38
                OLocX = CInt(n * 565)
            Case 34, 39
                OLocX = CInt(n * 690)
            Case 21
                OLocX = CInt(n * 665)
            Case Else
                OLocX = 0
        End Select
    End Function
    Public Function OLocY(ByVal sz As Integer, ByVal z As Short) As Integer '==================================================
        Dim n As Single
        n = CSng(sz / 1101)
        ' Example: sz = 2202 and z = 1 give a ratio of 2 and y = 1460.
        Select Case z
            Case 1
                OLocY = CInt(n * 730)
            Case 27
                OLocY = CInt(n * 1000)
            Case 9, 12, 33, 34, 37
                OLocY = CInt(n * 840)

            Case 2, 3, 4, 5, 6
                OLocY = CInt(n * 950)
            Case 7, 8, 10, 11, 28, 29, 30, 31, 32
                OLocY = CInt(n * 630)
            Case 13, 15, 41, 42, 43, 44, 45, 46, 47
                OLocY = CInt(n * 530)
            Case 14, 16, 38, 39, 48, 49, 50
                OLocY = CInt(n * 380)
            Case 17, 18, 19, 20, 21, 22, 23, 24
                OLocY = CInt(n * 250)
            Case 25, 26
                OLocY = CInt(n * 90)
            ' Unlisted slots, including 35, 36 and 40, get 0.
            Case Else
                OLocY = 0
        End Select
    End Function

    ''' <summary>
    ''' V and H are the visiting and home team identifiers, compared against OffensiveTeam and
    ''' RemoteIs, and C is the grid in which a remote side's play arrives. D20 must already hold the
    ''' current roll, since every source picks its per-roll entry by D20.
    ''' </summary>
    Public Sub MoveOffense(ByVal V As String, ByVal H As String, ByVal C(,) As String)
        '========================================================================
        Dim Z As Short, [Rem] As Boolean = False
        ' Stays empty unless a coach file is loaded below; an empty document makes the XML branch
        ' skip itself through its DocumentElement check.
        Dim ChairMan As New Xml.XmlDocument
        ' A nonzero PlayCurrentXML selects an XML coach play and also serves as its 1-based
        ' position among the CHALKBOARDOFF elements; zero falls through to choosing a play-file
        ' record.
        If PlayerBritero.PlayCurrentXML Then
            If OffensiveTeam = H Then
                ' HUMAN marks a side without its own coach file. A human side that is not the
                ' remote one still uses the coach named in its team record, and a blank coach name
                ' leaves ChairMan empty.
                If HCoachFile = "HUMAN" Then
                    If RemoteIs = H Then
                        [Rem] = True
                    Else
                        ' FileGet overwrites TeamBritero.Team with the home team's record before its
                        ' Coach field is read.
                        FileGet(TeamBritero.TeamNum, TeamBritero.Team, HomeTeam)
                        If TeamBritero.Team.Coach.Trim <> "" Then
                            ChairMan.Load(FilePath + "Coaches\" + TeamBritero.Team.Coach)
                        End If
                    End If
                Else
                    ' Otherwise the setting holds the coach file path itself.
                    ChairMan.Load(HCoachFile)
                End If
            Else
                If VCoachFile = "HUMAN" Then
                    If RemoteIs = V Then
                        [Rem] = True
                    Else
                        ' FileGet overwrites TeamBritero.Team with the visiting team's record before
                        ' its Coach field is read.
                        FileGet(TeamBritero.TeamNum, TeamBritero.Team, VisitTeam)
                        If TeamBritero.Team.Coach.Trim <> "" Then
                            ChairMan.Load(FilePath + "Coaches\" + TeamBritero.Team.Coach)
                        End If
                    End If
                Else
                    ChairMan.Load(VCoachFile)
                End If
            End If
            ' Rows 0 and 1 carry play-wide values, row D20 holds the per-roll entry, and column 3
            ' of rows 21-26 holds the six offensive destinations, mirroring the XML DICE and
            ' PLAYER elements. IntendedReceiver comes from row 1's carrier column, just as it
            ' comes from DICE[1] and BallCarrier1 in the other sources.
            If [Rem] = True Then
                PlayType = Mid(C(0, 2), 1, 1)
                IntendedReceiver = CShort(Val(C(1, 4)))
                BeginS = C(0, 7)
                ' Val returns 0 for text that is not numeric, so a malformed cell yields 0 rather
                ' than an exception.
                OffPlayer = CShort(Val(C(D20, 0)))
                OffRating = C(D20, 1)
                AttackedZone = CShort(Val(C(D20, 2)))
                DefRating = C(D20, 3)
                Carrier = CShort(Val(C(D20, 4)))
                For Z = 0 To 5
                    OZone(Z) = CShort(Val(C(21 + Z, 3)))
                Next
            ElseIf ChairMan.DocumentElement IsNot Nothing Then
                ' SelectSingleNode returns Nothing for a missing element, so a coach file that
                ' lacks the selected play, DICE entry or attribute raises a NullReferenceException
                ' in these lines, which this method does not catch. Mid keeps only the first
                ' character of PLAYTYPE.
                PlayType = Mid(ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/PLAYTYPE").InnerText.Trim, 1, 1)
                IntendedReceiver = CShort(Val(ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/DICE[1]").Attributes("bc").InnerText.Trim))
                BeginS = ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/LINE1").InnerText.Trim
                ' XPath positions are 1-based, so DICE[D20] addresses the roll's entry directly,
                ' with no offset.
                OffPlayer = CShort(Val(ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/DICE[" + CStr(D20) + "]").Attributes("off").InnerText.Trim))
                OffRating = ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/DICE[" + CStr(D20) + "]").Attributes("oRat").InnerText.Trim
                AttackedZone = CShort(Val(ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/DICE[" + CStr(D20) + "]").Attributes("def").InnerText.Trim))
                DefRating = ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/DICE[" + CStr(D20) + "]").Attributes("dRat").InnerText.Trim
                Carrier = CShort(Val(ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/DICE[" + CStr(D20) + "]").Attributes("bc").InnerText.Trim))
                For Z = 0 To 5
                    ' PLAYER[1] to PLAYER[6] map to OZone(0) to OZone(5). The dest text goes to
                    ' CShort without Val, so non-numeric text raises an exception here instead of
                    ' becoming 0.
                    OZone(Z) = CShort(ChairMan.SelectSingleNode("/COACHDATA/CHALKBOARDOFF[" + CStr(PlayerBritero.PlayCurrentXML) + "]/PLAYER[" + CStr(Z + 1) + "]").Attributes("dest").InnerText)
                Next
            End If
        Else
            ' When no record has been chosen yet, formations up to 6 each own a block of 50
            ' records, and one of the block's first 30 is picked at random. Because Rnd(1) lies in
            ' [0, 1), the offset runs 1-30, so OFormation = 3 gives 100 plus 1-30, which is
            ' records 101-130. Formations above 6 use record 1.
            If PlayBritero.PlayCurrentRecord = 0 Then
                If OFormation <= 6 Then
                    PlayBritero.PlayCurrentRecord = CInt(((OFormation - 1) * 50) + Int((Rnd(1) * 30) + 1))
                Else
                    PlayBritero.PlayCurrentRecord = 1
                End If
            End If
        End If
        ' This block runs after whichever branch came before. Whenever PlayCurrentRecord is
        ' positive, the record's values replace any taken from C or the coach XML.
        If PlayBritero.PlayCurrentRecord > 0 Then
            ' Reads the chosen record number from the play file into PlayBritero.Pla, replacing
            ' its previous contents.
            FileGet(PlayBritero.PlayNum, PlayBritero.Pla, PlayBritero.PlayCurrentRecord)
            PlayType = PlayBritero.Pla.PlayType
            IntendedReceiver = PlayBritero.Pla.BallCarrier1
            BeginS = PlayBritero.Pla.Line1
            ' Each roll from 1 to 20 has its own five fields. A D20 outside that range leaves
            ' OffPlayer, OffRating, AttackedZone, DefRating and Carrier as they were.
            Select Case D20
                Case 1
                    OffPlayer = PlayBritero.Pla.OffPlayer1
                    OffRating = PlayBritero.Pla.OffRating1
                    AttackedZone = PlayBritero.Pla.DefPlayer1
                    DefRating = PlayBritero.Pla.DefRating1
                    Carrier = PlayBritero.Pla.BallCarrier1
                Case 2
                    OffPlayer = PlayBritero.Pla.OffPlayer2
                    OffRating = PlayBritero.Pla.OffRating2
                    AttackedZone = PlayBritero.Pla.DefPlayer2
                    DefRating = PlayBritero.Pla.DefRating2
                    Carrier = PlayBritero.Pla.BallCarrier2
                Case 3
                    OffPlayer = PlayBritero.Pla.OffPlayer3
                    OffRating = PlayBritero.Pla.OffRating3
                    AttackedZone = PlayBritero.Pla.DefPlayer3
                    DefRating = PlayBritero.Pla.DefRating3
                    Carrier = PlayBritero.Pla.BallCarrier3
                Case 4
                    OffPlayer = PlayBritero.Pla.OffPlayer4
                    OffRating = PlayBritero.Pla.OffRating4
                    AttackedZone = PlayBritero.Pla.DefPlayer4
                    DefRating = PlayBritero.Pla.DefRating4
                    Carrier = PlayBritero.Pla.BallCarrier4
                Case 5
                    OffPlayer = PlayBritero.Pla.OffPlayer5
                    OffRating = PlayBritero.Pla.OffRating5
                    AttackedZone = PlayBritero.Pla.DefPlayer5
                    DefRating = PlayBritero.Pla.DefRating5
                    Carrier = PlayBritero.Pla.BallCarrier5
                Case 6
                    OffPlayer = PlayBritero.Pla.OffPlayer6
                    OffRating = PlayBritero.Pla.OffRating6
                    AttackedZone = PlayBritero.Pla.DefPlayer6
                    DefRating = PlayBritero.Pla.DefRating6
                    Carrier = PlayBritero.Pla.BallCarrier6
                Case 7
                    OffPlayer = PlayBritero.Pla.OffPlayer7
                    OffRating = PlayBritero.Pla.OffRating7
                    AttackedZone = PlayBritero.Pla.DefPlayer7
                    DefRating = PlayBritero.Pla.DefRating7
                    Carrier = PlayBritero.Pla.BallCarrier7
                Case 8
                    OffPlayer = PlayBritero.Pla.OffPlayer8
                    OffRating = PlayBritero.Pla.OffRating8
                    AttackedZone = PlayBritero.Pla.DefPlayer8
                    DefRating = PlayBritero.Pla.DefRating8
                    Carrier = PlayBritero.Pla.BallCarrier8
                Case 9
                    OffPlayer = PlayBritero.Pla.OffPlayer9
                    OffRating = PlayBritero.Pla.OffRating9
                    AttackedZone = PlayBritero.Pla.DefPlayer9
                    DefRating = PlayBritero.Pla.DefRating9
                    Carrier = PlayBritero.Pla.BallCarrier9
                Case 10
                    OffPlayer = PlayBritero.Pla.OffPlayer10
                    OffRating = PlayBritero.Pla.OffRating10
                    AttackedZone = PlayBritero.Pla.DefPlayer10
                    DefRating = PlayBritero.Pla.DefRating10
                    Carrier = PlayBritero.Pla.BallCarrier10
                Case 11
                    OffPlayer = PlayBritero.Pla.OffPlayer11
                    OffRating = PlayBritero.Pla.OffRating11
                    AttackedZone = PlayBritero.Pla.DefPlayer11
                    DefRating = PlayBritero.Pla.DefRating11
                    Carrier = PlayBritero.Pla.BallCarrier11
                Case 12
                    OffPlayer = PlayBritero.Pla.OffPlayer12
                    OffRating = PlayBritero.Pla.OffRating12
                    AttackedZone = PlayBritero.Pla.DefPlayer12
                    DefRating = PlayBritero.Pla.DefRating12
                    Carrier = PlayBritero.Pla.BallCarrier12
                Case 13
                    OffPlayer = PlayBritero.Pla.OffPlayer13
                    OffRating = PlayBritero.Pla.OffRating13
                    AttackedZone = PlayBritero.Pla.DefPlayer13
                    DefRating = PlayBritero.Pla.DefRating13
                    Carrier = PlayBritero.Pla.BallCarrier13
                Case 14
                    OffPlayer = PlayBritero.Pla.OffPlayer14
                    OffRating = PlayBritero.Pla.OffRating14
                    AttackedZone = PlayBritero.Pla.DefPlayer14
                    DefRating = PlayBritero.Pla.DefRating14
                    Carrier = PlayBritero.Pla.BallCarrier14
                Case 15
                    OffPlayer = PlayBritero.Pla.OffPlayer15
                    OffRating = PlayBritero.Pla.OffRating15
                    AttackedZone = PlayBritero.Pla.DefPlayer15
                    DefRating = PlayBritero.Pla.DefRating15
                    Carrier = PlayBritero.Pla.BallCarrier15
                Case 16
                    OffPlayer = PlayBritero.Pla.OffPlayer16
                    OffRating = PlayBritero.Pla.OffRating16
                    AttackedZone = PlayBritero.Pla.DefPlayer16
                    DefRating = PlayBritero.Pla.DefRating16
                    Carrier = PlayBritero.Pla.BallCarrier16
                Case 17
                    OffPlayer = PlayBritero.Pla.OffPlayer17
                    OffRating = PlayBritero.Pla.OffRating17
                    AttackedZone = PlayBritero.Pla.DefPlayer17
                    DefRating = PlayBritero.Pla.DefRating17
                    Carrier = PlayBritero.Pla.BallCarrier17
                Case 18
                    OffPlayer = PlayBritero.Pla.OffPlayer18
                    OffRating = PlayBritero.Pla.OffRating18
                    AttackedZone = PlayBritero.Pla.DefPlayer18
                    DefRating = PlayBritero.Pla.DefRating18
                    Carrier = PlayBritero.Pla.BallCarrier18
                Case 19
                    OffPlayer = PlayBritero.Pla.OffPlayer19
                    OffRating = PlayBritero.Pla.OffRating19
                    AttackedZone = PlayBritero.Pla.DefPlayer19
                    DefRating = PlayBritero.Pla.DefRating19
                    Carrier = PlayBritero.Pla.BallCarrier19
                Case 20
                    OffPlayer = PlayBritero.Pla.OffPlayer20
                    OffRating = PlayBritero.Pla.OffRating20
                    AttackedZone = PlayBritero.Pla.DefPlayer20
                    DefRating = PlayBritero.Pla.DefRating20
                    Carrier = PlayBritero.Pla.BallCarrier20
            End Select
            ' Same order as PLAYER[1-6] and rows 21-26 of C: QB, SE, FL, TE, FB, HB.
            OZone(0) = PlayBritero.Pla.Location2QB
            OZone(1) = PlayBritero.Pla.Location2SE
            OZone(2) = PlayBritero.Pla.Location2FL
            OZone(3) = PlayBritero.Pla.Location2TE
            OZone(4) = PlayBritero.Pla.Location2FB
            OZone(5) = PlayBritero.Pla.Location2HB
        End If
    End Sub
End Module
