' Identify resolves one play against the defense: it finds which defensive slot, or pair of slots,
' covers the attacked zone, then turns player ratings read from the xmlStats document into
' DefensePoints and OffensePoints. It relies on form-level fields being filled before it runs,
' notably DZone (the zone of each defensive slot 0 to 10), DSpecial, DefenseNumber, OffenseNumber,
' AttackedZone, PlayType, OffPlayer, DefRating and OffRating. Its results stay in shared fields:
' DefPlayer encodes the matchup as 0 to 10 for one defender, 11 for none, or 20 plus the lower
' slot for a double team, while LookZone and DefZone keep the two slots for the rating lookups.
' Weather options then shift both point totals, and a closing step picks one possible blitzer from
' slots 4 to 10. Option Strict Off matters because rating text from the XML is assigned to the
' point fields and combined with them through implicit conversion.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Nothing is reset at the start, so a path that skips an assignment leaves the field as an
    ''' earlier call left it; for example, DefensePoints is not read from a rating when DefRating is
    ''' KR, KC, PR or PC.
    ''' </summary>
    Sub Identify()
        ' LookZone and DefZone hold defensive slot indexes 0 to 10, and 100 is the not-found
        ' marker tested throughout the matching code.
        Dim DefCounter, LookZone, DefZone As Short
        ' OffCounter is reused later for the offensive player's MUDDER value and Pocket for the
        ' defender's, both in the weather steps; neither counts anything here.
        Dim OffCounter, Pocket As Short
        ' IntendedRec and Passer are set before the early exit below, so they are updated even for
        ' plays that stop there; Passer always takes offensive slot 0's number.
        IntendedRec = OffenseName(Carrier)
        Passer = OffenseNumber(0)
        Dim TeamBC As Short
        TeamBC = Carrier
        ' Both branches read the same slot, because TeamBC was just copied from Carrier, so BC is
        ' the trimmed name of the ball carrier whatever the formation.
        If OFormation <> 14 Then
            BC = OffenseName(TeamBC).Trim
        Else
            BC = OffenseName(Carrier).Trim
        End If
        ' Formation 15 stops here unless the current play record is 318, so for those plays the
        ' zone matching, ratings and weather steps are skipped and DefPlayer, DefensePoints and
        ' OffensePoints keep whatever they held before.
        If OFormation = 15 And PlayCurrentRecord <> 318 Then Exit Sub
        Dim BCString As String
        ' InStr gives the 1-based position of the first case-sensitive "BC" in BeginS, or 0 if
        ' there is none; the number is stored in a String and converted back when compared and
        ' subtracted, which Option Strict Off allows.
        BCString = InStr(1, BeginS, "BC", VB.CompareMethod.Binary)

        If BCString <> 0 Then
            ' Everything from the marker on is cut and replaced by the carrier's name and a full
            ' stop; with BeginS "Pass to BC now" the marker sits at 9, Mid keeps the first 8
            ' characters "Pass to " and the name is appended, so text after the marker is dropped.
            BeginS = Mid(BeginS, 1, BCString - 1)
            BeginS = BeginS & BC.Trim & ". "
        Else
            ' Without a marker the text is only padded with two spaces.
            BeginS = BeginS & "  "
        End If

        ' Both slots start at the not-found marker, and DefPlayer is later built from them.
        LookZone = 100 : DefZone = 100
        ' Zones under 15 use the layered matching below, where a defender in zone N can be paired
        ' with one in zone N plus 7; zones 15 and up use the simpler pairing of N and N plus 1 in
        ' the Else branch.
        If AttackedZone < 15 Then
            Select Case PlayType.Trim
                Case "R", "D" 'They could be close to a defensive tackle. Need to make room for both DTacks.
                    ' Each search loop takes the lowest-numbered slot whose zone matches and
                    ' stops, so when two defenders share a zone the one in the earlier slot wins.
                    For DefCounter = 0 To 10
                        If DZone(DefCounter) = AttackedZone Then
                            LookZone = DefCounter
                            Exit For
                        End If
                    Next DefCounter
                    ' If nobody stands in the attacked zone itself, the zone seven further on is
                    ' tried; for example, zone 3 falls back to zone 10.
                    If LookZone = 100 Then
                        For DefCounter = 0 To 10
                            If DZone(DefCounter) = AttackedZone + 7 Then
                                LookZone = DefCounter
                                Exit For
                            End If
                        Next DefCounter
                    End If
                    'Problem here, AttackedZone can be = to 23,8, or 24,14 and this will cause Lookzone
                    '=100 because he's probably only close to the LOLB. I've found two instances now
                    'where I had to fix the DefPlayer.
                    If LookZone = 100 Then
                        ' As a last resort, zone 8 also accepts a defender listed in zone 23 and
                        ' zone 14 one in zone 24, while zones 10 to 12 repeat the direct search.
                        Select Case AttackedZone
                            Case 8, 23
                                For DefCounter = 0 To 10
                                    If DZone(DefCounter) = AttackedZone Or DZone(DefCounter) = 23 Then
                                        LookZone = DefCounter
                                        Exit For
                                    End If
                                Next DefCounter
                            Case 10, 11, 12
                                For DefCounter = 0 To 10
                                    If DZone(DefCounter) = AttackedZone Then
                                        LookZone = DefCounter
                                        Exit For
                                    End If
                                Next DefCounter
                            Case 14, 24
                                For DefCounter = 0 To 10
                                    If DZone(DefCounter) = AttackedZone Or DZone(DefCounter) = 24 Then
                                        LookZone = DefCounter
                                        Exit For
                                    End If
                                Next DefCounter
                        End Select
                    End If
                    ' The partner search runs only for attacked zones 1 to 7 and only once a
                    ' primary exists, and it skips the primary's slot so one player is never
                    ' counted twice. Zone 1 pairs with zone 8 or 23, zones 2 to 6 with N plus 7,
                    ' and zone 7 with zone 14 or 24.
                    If LookZone <> 100 Then
                        For DefCounter = 0 To 10
                            Select Case AttackedZone
                                Case 1
                                    If (DZone(DefCounter) = 8 Or DZone(DefCounter) = 23) And DefCounter <> LookZone Then
                                        DefZone = DefCounter
                                        Exit For
                                    End If
                                Case 2, 3, 4, 5, 6
                                    If DZone(DefCounter) = AttackedZone + 7 And DefCounter <> LookZone Then
                                        DefZone = DefCounter
                                        Exit For
                                    End If
                                Case 7
                                    If (DZone(DefCounter) = 14 Or DZone(DefCounter) = 24) And DefCounter <> LookZone Then
                                        DefZone = DefCounter
                                        Exit For
                                    End If
                            End Select
                        Next DefCounter
                    End If
                    ' Worked example: LookZone 6 with DefZone 3 gives DefPlayer 23, and LookZone 6
                    ' with no partner gives 6. Because the partner search above needs a primary,
                    ' LookZone 100 always ends as DefPlayer 11 for run plays under zone 15.
                    Select Case LookZone
                        Case 100
                            If DefZone <> 100 Then
                                DefPlayer = DefZone
                            Else
                                DefPlayer = 11
                            End If
                        Case Else
                            If DefZone <> 100 Then
                                If LookZone < DefZone Then DefPlayer = LookZone + 20
                                If DefZone < LookZone Then DefPlayer = DefZone + 20
                                If LookZone = DefZone Then DefPlayer = LookZone
                            Else
                                DefPlayer = LookZone
                            End If
                    End Select
                ' Pass plays to zones below 8 look for a single defender only, so there is no
                ' double coverage there.
                Case "S", "M", "L"
                    Select Case AttackedZone
                        Case Is < 8
                            For DefCounter = 0 To 10
                                If DZone(DefCounter) = AttackedZone Then
                                    LookZone = DefCounter
                                    Exit For
                                End If
                            Next DefCounter
                            Select Case LookZone
                                Case 100
                                    DefPlayer = 11
                                Case Else
                                    DefPlayer = LookZone
                            End Select
                        ' Zones 8 to 14 look for a primary in the zone itself and then a possible
                        ' second defender: zone 8 pairs with a defender in zone 23, and zone 14
                        ' with one in zone 24.
                        Case Else
                            For DefCounter = 0 To 10
                                If DZone(DefCounter) = AttackedZone Then
                                    LookZone = DefCounter
                                    Exit For
                                End If
                            Next DefCounter
                            If AttackedZone = 8 Then
                                For DefCounter = 0 To 10
                                    If DZone(DefCounter) = 23 Then
                                        DefZone = DefCounter
                                        Exit For
                                    End If
                                Next DefCounter
                            End If
                            If AttackedZone = 14 Then
                                For DefCounter = 0 To 10
                                    If DZone(DefCounter) = 24 Then
                                        DefZone = DefCounter
                                        Exit For
                                    End If
                                Next DefCounter
                            End If
                            ' If zone 10 itself is empty, the first defender found in zone 11 or
                            ' 12 becomes the primary, and the next different slot in those zones
                            ' becomes the partner.
                            If AttackedZone = 10 Then  'We have a slant pass to 2 MLB's down the middle.
                                If LookZone = 100 Then
                                    For DefCounter = 0 To 10
                                        If DZone(DefCounter) = 11 Or DZone(DefCounter) = 12 Then
                                            LookZone = DefCounter
                                            Exit For
                                        End If
                                    Next DefCounter
                                End If
                                For DefCounter = 0 To 10
                                    If (DZone(DefCounter) = 11 Or DZone(DefCounter) = 12) And DefCounter <> LookZone Then
                                        DefZone = DefCounter
                                        Exit For
                                    End If
                                Next DefCounter
                            End If
                            ' Unlike the run case, DefZone can be set here without a primary; for
                            ' example, zone 8 with nobody in it but slot 4 in zone 23 gives
                            ' DefPlayer 4.
                            Select Case LookZone
                                Case 100
                                    If DefZone <> 100 Then
                                        DefPlayer = DefZone
                                    Else
                                        DefPlayer = 11
                                    End If
                                Case Else
                                    If DefZone <> 100 Then
                                        If LookZone < DefZone Then DefPlayer = LookZone + 20
                                        If DefZone < LookZone Then DefPlayer = DefZone + 20
                                        If LookZone = DefZone Then DefPlayer = LookZone
                                    Else
                                        DefPlayer = LookZone
                                    End If
                            End Select
                    End Select

                ' Kicks take the first defender in the attacked zone alone, or 11 when nobody is
                ' there.
                Case "K"
                    For DefCounter = 0 To 10
                        If DZone(DefCounter) = AttackedZone Then
                            LookZone = DefCounter
                            Exit For
                        End If
                    Next DefCounter
                    If LookZone <> 100 Then
                        DefPlayer = LookZone
                    Else
                        DefPlayer = 11
                    End If

            End Select
        Else
            ' PlayType is matched here exactly as stored, without the Trim used in the branch
            ' above, so a padded code selects no case and DefPlayer keeps its earlier value.
            Select Case PlayType
                Case "R", "D"
                    For DefCounter = 0 To 10
                        If DZone(DefCounter) = AttackedZone Then
                            LookZone = DefCounter
                            Exit For
                        End If
                    Next DefCounter
                    ' The partner is the first defender in the next zone up, so attacked zone 16
                    ' pairs with zone 17; the two searches look for different zone values and
                    ' cannot return the same slot.
                    For DefCounter = 0 To 10
                        If DZone(DefCounter) = AttackedZone + 1 Then
                            DefZone = DefCounter
                            Exit For
                        End If
                    Next DefCounter
                    Select Case LookZone
                        Case 100
                            If DefZone <> 100 Then
                                DefPlayer = DefZone
                            Else
                                DefPlayer = 11
                            End If
                        Case Else
                            If DefZone <> 100 Then
                                If LookZone < DefZone Then DefPlayer = LookZone + 20
                                If DefZone < LookZone Then DefPlayer = DefZone + 20
                                If LookZone = DefZone Then DefPlayer = LookZone
                            Else
                                DefPlayer = LookZone
                            End If
                    End Select
                Case "S", "M", "L"
                    For DefCounter = 0 To 10
                        If DZone(DefCounter) = AttackedZone Then
                            LookZone = DefCounter
                            Exit For
                        End If
                    Next DefCounter
                    Select Case AttackedZone
                        Case 8
                            For DefCounter = 0 To 10
                                If DZone(DefCounter) = 23 Then
                                    DefZone = DefCounter
                                    Exit For
                                End If
                            Next DefCounter
                        Case 10
                            If LookZone = 100 Then
                                For DefCounter = 0 To 10
                                    If DZone(DefCounter) = 11 Or DZone(DefCounter) = 12 Then
                                        LookZone = DefCounter
                                        Exit For
                                    End If
                                Next DefCounter
                            End If
                            For DefCounter = 0 To 10
                                If (DZone(DefCounter) = 11 Or DZone(DefCounter) = 12) And DefCounter <> LookZone Then
                                    DefZone = DefCounter
                                    Exit For
                                End If
                            Next DefCounter
                        Case 14
                            For DefCounter = 0 To 10
                                If DZone(DefCounter) = 24 Then
                                    DefZone = DefCounter
                                    Exit For
                                End If
                            Next DefCounter
                        ' Any other attacked zone pairs with the next zone up, as in the run case.
                        Case Else
                            For DefCounter = 0 To 10
                                If DZone(DefCounter) = AttackedZone + 1 Then
                                    DefZone = DefCounter
                                    Exit For
                                End If
                            Next DefCounter
                    End Select
                    Select Case LookZone
                        Case 100
                            If DefZone <> 100 Then
                                DefPlayer = DefZone
                            Else
                                DefPlayer = 11
                            End If
                        Case Else
                            If DefZone <> 100 Then
                                If LookZone < DefZone Then DefPlayer = LookZone + 20
                                If DefZone < LookZone Then DefPlayer = DefZone + 20
                                If LookZone = DefZone Then DefPlayer = LookZone
                            Else
                                DefPlayer = LookZone
                            End If
                    End Select
                Case "K"
                    For DefCounter = 0 To 10
                        If DZone(DefCounter) = AttackedZone Then
                            LookZone = DefCounter
                            Exit For
                        End If
                    Next DefCounter
                    If LookZone <> 100 Then
                        DefPlayer = LookZone
                    Else
                        DefPlayer = 11
                    End If
            End Select
        End If

        ' DefCover comes from the defending side: when the home team has the ball the visitor's
        ' cover setting applies, and the reverse. If OffensiveTeam matches neither label, DefCover
        ' is left as it was.
        If OffensiveTeam = lblHome.Text.Trim Then DefCover = VDefCover
        If OffensiveTeam = lblVisitor.Text.Trim Then DefCover = HDefCover
        ' DefRating picks which rating column of the covering defenders is read and which DSpecial
        ' adjustments apply. Each XPath selects the PLAYER element at the 1-based position that
        ' DefenseNumber holds for the slot, and its trimmed text is converted implicitly.
        Select Case DefRating.Trim
            Case "A"

                Select Case DefPlayer
                    Case Is >= 20
                        ' For a double team, the primary's rating is zeroed when slot 5 is the
                        ' primary with special code 34, 35 or 44, unless Carrier is 4, 5 or 0
                        ' respectively; the partner's RatA is then added. Example: DSpecial(5) =
                        ' 34 and Carrier 2 make the primary 0, so only the partner counts.
                        If LookZone = 5 And ((DSpecial(5) = 34 And Carrier <> 4) Or (DSpecial(5) = 35 And Carrier <> 5) _
                Or (DSpecial(5) = 44 And Carrier <> 0)) Then
                            DefensePoints = 0
                        Else
                            DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/RatA").InnerText.Trim
                        End If
                        DefensePoints = DefensePoints + xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefZone) & "]/RatA").InnerText.Trim
                    ' When no defender is found, the defense scores zero points.
                    Case 11 : DefensePoints = 0
                    Case Else
                        DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RatA").InnerText.Trim
                End Select
                ' Special-code adjustments apply only to a single defender, never to a double team
                ' or to DefPlayer 11. Under rating A, code 52 adds 1, code 43 subtracts 1, and
                ' code 51 subtracts 1 against offense rating A but adds 1 against B.
                If DefPlayer <= 10 Then
                    If DSpecial(DefPlayer) = 52 Then DefensePoints = DefensePoints + 1
                    If DSpecial(DefPlayer) = 43 Then DefensePoints = DefensePoints - 1
                    If DSpecial(DefPlayer) = 51 Then
                        If OffRating = "A" Then DefensePoints = DefensePoints - 1
                        If OffRating = "B" Then DefensePoints = DefensePoints + 1
                    End If
                End If
            Case "B"

                Select Case DefPlayer
                    Case 11 : DefensePoints = 0
                    Case Else
                        ' Under rating B, a double team is scored by the primary's RatB alone, and
                        ' slot 5 as primary with code 34, 35 or 44 gives 0 whoever carries the
                        ' ball.
                        If LookZone = 5 And (DSpecial(5) = 34 Or DSpecial(5) = 35 Or DSpecial(5) = 44) Then
                            DefensePoints = 0
                        Else
                            DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(If(DefPlayer >= 20, LookZone, DefPlayer)) & "]/RatB").InnerText.Trim
                        End If
                End Select
                ' Rating B reverses the A adjustments for codes 52 and 43, adds 1 for code 36, and
                ' with code 51 subtracts 1 only against offense rating C, adding 1 otherwise.
                If DefPlayer <= 10 Then
                    If DSpecial(DefPlayer) = 52 Then DefensePoints = DefensePoints - 1
                    If DSpecial(DefPlayer) = 43 Then DefensePoints = DefensePoints + 1
                    If DSpecial(DefPlayer) = 36 Then DefensePoints = DefensePoints + 1
                    If DSpecial(DefPlayer) = 51 Then
                        If OffRating = "C" Then
                            DefensePoints = DefensePoints - 1
                        Else
                            DefensePoints = DefensePoints + 1
                        End If
                    End If
                End If
            Case "C"
                Select Case DefPlayer
                    Case Is >= 20
                        ' Under rating C, a double team starts from the primary's RatC, which slot
                        ' 5 with code 34, 35 or 44 resets to 0 after the read; the partner's RatC
                        ' is added unless the partner is slot 5 with a code from 33 to 35.
                        DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/RatC").InnerText.Trim
                        If LookZone = 5 And (DSpecial(5) = 34 Or DSpecial(5) = 35 Or DSpecial(5) = 44) Then DefensePoints = 0
                        If DefZone = 5 And DSpecial(5) >= 33 And DSpecial(5) <= 35 Then
                            DefensePoints = DefensePoints 'No bonus if teamed with LDT
                        Else
                            DefensePoints = DefensePoints + xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefZone) & "]/RatC").InnerText.Trim
                        End If
                    Case 11 : DefensePoints = 0
                    Case Else
                        If LookZone = 5 And (DSpecial(5) = 34 Or DSpecial(5) = 35 Or DSpecial(5) = 44) Then DefensePoints = 0 Else DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RatC").InnerText.Trim
                End Select
                ' Single-defender adjustments for C: code 43 adds 1, and codes 51 and 52 each
                ' subtract 1.
                If DefPlayer <= 10 Then
                    If DSpecial(DefPlayer) = 43 Then DefensePoints = DefensePoints + 1
                    If DSpecial(DefPlayer) = 52 Or DSpecial(DefPlayer) = 51 Then DefensePoints = DefensePoints - 1
                End If
            ' Ratings D and E share one block, and the column depends on DefCover, whichever of
            ' the two letters was given: 0 and 3 read RatD, 1 reads RatE, and 2 reads RatE only
            ' when LookZone is slot 7 or 8, otherwise RatD. The same choice is made for the
            ' primary, the partner and a single defender, and a double team adds both.
            Case "D", "E"
                Select Case DefPlayer
                    Case Is >= 20
                        Select Case DefCover
                            Case 0, 3
                                DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/RatD").InnerText.Trim
                            Case 1
                                DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/RatE").InnerText.Trim
                            Case 2
                                If LookZone = 7 Or LookZone = 8 Then
                                    DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/RatE").InnerText.Trim
                                Else
                                    DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/RatD").InnerText.Trim
                                End If
                        End Select
                        Select Case DefCover
                            Case 0, 3
                                DefensePoints = DefensePoints + xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefZone) & "]/RatD").InnerText.Trim
                            Case 1
                                DefensePoints = DefensePoints + xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefZone) & "]/RatE").InnerText.Trim
                            Case 2
                                If LookZone = 7 Or LookZone = 8 Then
                                    DefensePoints = DefensePoints + xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefZone) & "]/RatE").InnerText.Trim
                                Else
                                    DefensePoints = DefensePoints + xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefZone) & "]/RatD").InnerText.Trim
                                End If
                        End Select
                    Case 11 : DefensePoints = 0
                    Case Else
                        Select Case DefCover
                            Case 0, 3
                                DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RatD").InnerText.Trim
                            Case 1
                                DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RatE").InnerText.Trim
                            Case 2
                                If LookZone = 7 Or LookZone = 8 Then
                                    DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RatE").InnerText.Trim
                                Else
                                    DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/RatD").InnerText.Trim
                                End If
                        End Select
                End Select
                ' Single-defender adjustments for D and E: code 52 subtracts 1, and codes 43 and
                ' 51 each add 1.
                If DefPlayer <= 10 Then
                    If DSpecial(DefPlayer) = 52 Then DefensePoints = DefensePoints - 1
                    If DSpecial(DefPlayer) = 43 Or DSpecial(DefPlayer) = 51 Then DefensePoints = DefensePoints + 1
                End If
            ' For a kick return, DefPlayer is used as an index into OffenseNumber, so the KRRATING
            ' read belongs to the offensive side and goes into OffensePoints.
            Case "KR"
                Select Case DefPlayer
                    Case 11  'Returning a kickoff for a TD.
                        OffensePoints = 0
                    Case Else
                        OffensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(DefPlayer) & "]/KRRATING").InnerText.Trim
                End Select
            ' These codes change no points at this stage; KC is scored from OffRating further
            ' down.
            Case "KC", "PR", "PC"
        End Select
        ' With the weather option on, the defender's MUDDER value is compared with the offensive
        ' player's. A double team uses the primary's value and no coverage counts as 1, and only
        ' the extreme values 0 and 2 move DefensePoints.
        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
            Select Case DefPlayer
                Case Is >= 20 : Pocket = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/MUDDER").InnerText.Trim)
                Case 11 : Pocket = 1
                Case Is <= 10
                    Pocket = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/MUDDER").InnerText.Trim) 'Pocket 0 is bad for receivers.
            End Select
            OffCounter = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/MUDDER").InnerText.Trim)
            ' Example: a defender at 0 against an offensive player at 2 gives the defense plus 1
            ' when Weather(4) is 1 and minus 1 when it is 0; a defender at 2 against an offensive
            ' 0 gets the opposite, and every other pairing leaves the points alone.
            Select Case Pocket
                Case 0
                    If Weather(4) = 1 And OffCounter = 2 Then DefensePoints = DefensePoints + 1
                    If Weather(4) = 0 And OffCounter = 2 Then DefensePoints = DefensePoints - 1
                Case 1
                    'Aerial attack advantage is normal(No advantage)
                Case 2
                    If Weather(4) = 1 And OffCounter = 0 Then DefensePoints = DefensePoints - 1
                    If Weather(4) = 0 And OffCounter = 0 Then DefensePoints = DefensePoints + 1
            End Select
        End If
        ' The floor at 0 is applied before the offensive rating step, so a DefensePoints value set
        ' later by KC is not clamped.
        If DefensePoints < 0 Then DefensePoints = 0
        ' OffRating picks the same-lettered rating column for the player in OffPlayer; KR, PR and
        ' PC leave the points untouched here.
        Select Case Trim(OffRating)
            Case "A"
                OffensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/RatA").InnerText.Trim
            Case "B"
                OffensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/RatB").InnerText.Trim
            Case "C"
                OffensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/RatC").InnerText.Trim
            Case "D"
                OffensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/RatD").InnerText.Trim
            Case "E"
                OffensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/RatE").InnerText.Trim
            Case "X"
                OffensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/RatX").InnerText.Trim
            Case "KR"
            Case "KC"
                ' KC reads KCRATING into DefensePoints, indexing DefenseNumber with OffPlayer
                ' rather than with a defensive slot.
                DefensePoints = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(OffPlayer) & "]/KCRATING").InnerText.Trim
            Case "PR", "PC"
            Case "Q"
                ' Q sets a fixed offensive value of 1 instead of reading a rating.
                OffensePoints = 1
        End Select
        If OffensePoints <= 0 Then
            PlayType = PlayType
        End If

        ' This second weather pass mirrors the first from the offense's side, using the same
        ' MUDDER values. An offensive 0 facing a defender at 2 gains 1 when Weather(4) is 1 and
        ' loses 1 when it is 0, and an offensive 2 facing a defender at 0 gets the opposite.
        ' OffensePoints has no floor, so these steps can take it below zero.
        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
            Select Case DefPlayer
                Case Is >= 20 : Pocket = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(LookZone) & "]/MUDDER").InnerText.Trim)
                Case 11 : Pocket = 1
                Case Is <= 10 : Pocket = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(DefPlayer) & "]/MUDDER").InnerText.Trim) 'Pocket 0 is bad news for receivers.
            End Select
            OffCounter = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/MUDDER").InnerText.Trim)
            Select Case OffCounter
                Case 0
                    If Weather(4) = 1 And Pocket = 2 Then OffensePoints = OffensePoints + 1
                    If Weather(4) = 0 And Pocket = 2 Then OffensePoints = OffensePoints - 1
                Case 1
                    'Aerial attack advantage is normal(No advantage)
                Case 2
                    If Weather(4) = 1 And Pocket = 0 Then OffensePoints = OffensePoints - 1
                    If Weather(4) = 0 And Pocket = 0 Then OffensePoints = OffensePoints + 1
            End Select
        End If
        ' Weather(2) equal to 1 costs the offense a point on every play type, not only passes,
        ' whenever the weather option is on.
        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
            If Weather(2) = 1 Then 'Pass interferenece much more likely.
                OffensePoints = OffensePoints - 1
            End If
        End If

        ' Only pass plays by offensive slot 0 are checked: if that player's POS1 is not QB the
        ' offense drops to 0, and the wind step after it still moves the total.
        If OffPlayer = 0 And (PlayType = "S" Or PlayType = "M" Or PlayType = "L") Then
            If xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(OffPlayer) & "]/POS1").InnerText.Trim <> "QB" Then OffensePoints = 0
            If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
                ' Weather(3) is added or subtracted by direction: with HomeTeamWind WITH the home
                ' offense gains it and the visiting offense loses it, and AGAINST flips both.
                ' Example: Weather(3) of 2 with the visitor on offense and HomeTeamWind WITH gives
                ' minus 2.
                If OffensiveTeam = lblHome.Text.Trim And HomeTeamWind = "WITH" Then
                    OffensePoints = OffensePoints + Weather(3)
                ElseIf OffensiveTeam = lblHome.Text.Trim And HomeTeamWind = "AGAINST" Then
                    OffensePoints = OffensePoints - Weather(3)
                ElseIf OffensiveTeam = lblVisitor.Text.Trim And HomeTeamWind = "WITH" Then
                    OffensePoints = OffensePoints - Weather(3)
                ElseIf OffensiveTeam = lblVisitor.Text.Trim And HomeTeamWind = "AGAINST" Then
                    OffensePoints = OffensePoints + Weather(3)
                End If
            End If
        End If
        ' The closing step counts defenders lined up in zones below 8 and picks one of those in
        ' slots 4 to 10 at random as the blitzer.
        Dim ZoneScore, ZoneFor, CountBlitz, PickBlitz, DefBlitz, CDefCount, BlitzZone As Short
        Dim Hitter As Integer
        ZoneScore = 0
        ' ZoneScore counts every slot in a zone below 8, while CountBlitz counts only those in
        ' slots 4 to 10.
        For CDefCount = 0 To 10
            If DZone(CDefCount) < 8 Then
                ZoneScore = ZoneScore + 1
                If CDefCount > 3 Then CountBlitz = CountBlitz + 1
            End If
        Next CDefCount
        ' The count is reduced by 4 in formations 1, 2, 5 and 6 and by 5 in formations 3 and 4,
        ' and other formations keep the raw count. Example: six low-zone defenders in formation 1
        ' leave 2, which allows a pick when at least one of them is in slots 4 to 10.
        Select Case OFormation
            Case 1, 2, 5, 6
                ZoneScore = ZoneFor + ZoneScore - 4
            Case 3, 4
                ZoneScore = ZoneFor + ZoneScore - 5
        End Select
        If ZoneScore > 0 And CountBlitz >= 1 Then
            ' Rnd gives a value from 0 up to but not including 1, so PickBlitz is a whole number
            ' from 1 to CountBlitz; with 3 candidates, Rnd 0.7 gives Int(3.1) = 3.
            PickBlitz = Int((Rnd() * CountBlitz) + 1)
            ' The loop walks the same slots 4 to 10 that CountBlitz counted, so the PickBlitz-th
            ' low-zone slot is always reached, and DefBlitz and BlitzZone record its slot and
            ' zone.
            For CDefCount = 4 To 10
                If DZone(CDefCount) < 8 Then
                    Hitter = Hitter + 1
                    If Hitter = PickBlitz Then
                        DefBlitz = CDefCount : BlitzZone = DZone(CDefCount) : Exit For
                    End If
                End If
            Next CDefCount
        End If
    End Sub

End Class
