' Moves the defense at the snap of a play and runs the per-snap sequence that leads up to it.
' SnapBall throws the dice, sets coverage, moves the offense and then calls DefMovements, which
' steps through the eleven defenders and repositions each one according to its code in DSpecial.
' Positions live in shared arrays: DZone holds defender zones and OZone holds offensive zones.
' Most moves try a fixed list of candidate zones in order and take the first one for which
' ZoneChecker2 returns False. Each defender's action is appended to lblDefAction, and after the
' moves SnapBall calls Identify and Gamer and resets the snap counters.
#Region "Imports"

Option Strict Off
Imports System.Drawing.Printing
Imports System.Drawing
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32.Registry
Imports System.Xml
#End Region

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

#Region "Section for SnapBall and DefMovements (Formerly in mdlFB)"

    ''' <summary>
    ''' Repositions every defender once per snap. Each defender's DSpecial code picks the kind of
    ''' move, and DZone is updated in place. Because DZone is shared, a move made for an earlier
    ''' index can change which zones ZoneChecker2 accepts for later indexes, and a stunt can also
    ''' move another defender.
    ''' </summary>
    Public Sub DefMovements()
        'def movements
        Dim zonepick As Integer 'to write spot
        ' Label text of the current defender, used only to build the lblDefAction message.
        Dim defpick As String 'get defplayername
        ' Candidate zone under test. In the direct-assignment branch it holds the requested zone
        ' instead.
        Dim zonepicked As Integer
        ' Setting this to 2 ends a candidate search early once a zone has been assigned. It is
        ' reset to 0 before each search and passed to ZoneChecker2 on every test.
        Dim zoneloop2 As Integer
        ' Declared outside the stunt loops so its value survives them. If a For loop over 0 To 10
        ' finishes without Exit For, y ends at 11, which means no defender held the target zone.
        Dim y As Integer
        ' Indexes 0 to 10 cover the eleven defenders. They line up with the DZone and DSpecial
        ' slots and, shifted by one, with the platoon labels.
        For x As Integer = 0 To 10
            ' XPath positions are 1-based, so defender x reads label x + 1 of platoon DPackage. If
            ' either node is missing, SelectSingleNode returns Nothing, reading InnerText throws,
            ' and the remaining defenders for this snap are skipped because SnapBall catches the
            ' exception.
            defpick = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & DPackage & "]/PLATOONLABEL[" & x + 1 & "]").InnerText.Trim
            ' Codes 31–35 and 38–44 are handed to CoverageMovements2, and 36, 37, 51 and 52 are
            ' handled here. Code 30, codes 45–50 and codes above 52 match no case and leave the
            ' defender where it is.
            Select Case DSpecial(x)
                ' Code 0 means no special movement for this defender.
                Case 0
                ' Any nonzero code below 30 is used directly as the target zone, and this includes
                ' negative codes. For example, DSpecial 5 puts the defender in zone 5.
                Case Is < 30
                    zonepicked = DSpecial(x)
                    ' When a defender moves from a zone above 7 into zone 7 or lower, its code is
                    ' rewritten to 36, the blitz code. The Select has already chosen this branch,
                    ' so the blitz behaviour applies only on later calls, such as a later snap.
                    If DZone(x) > 7 And DSpecial(x) <= 7 Then
                        DSpecial(x) = 36
                    End If
                    ' The zone is assigned after the code check, because the check needs the old
                    ' DZone value.
                    DZone(x) = zonepicked
                Case 31, 32, 33, 34, 35, 38, 39, 40, 41, 42, 43, 44
                    ' Coverage codes are resolved entirely in TheStuff.CoverageMovements2, using
                    ' the defender index.
                    Call TheStuff.CoverageMovements2(x)
                Case 36
                    ' Blitz moves a defender from a zone above 7 into one of zones 1–7. The
                    ' candidate order depends on where the defender starts. The label text is
                    ' appended and not reset in this method, so several defenders' actions
                    ' accumulate in one snap.
                    lblDefAction.Text = lblDefAction.Text & defpick & " Blitz.."
                    ' zonepick and zoneloop2 are reset here for the first branch. Every other
                    ' branch resets them again itself.
                    zonepick = 0
                    zoneloop2 = 0
                    ' Starting zones that are not listed, including zones 1–7, fall through to
                    ' Case Else, and the defender keeps its zone even though the Blitz text was
                    ' already added.
                    Select Case DZone(x)
                        ' From 14, 20 or 24 the candidates are 7, 6, 5 and then 4.
                        Case 14, 20, 24
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 7
                                    Case 2
                                        zonepicked = 6
                                    Case 3
                                        zonepicked = 5
                                    Case 4
                                        zonepicked = 4
                                End Select
                                ' A False result from ZoneChecker2 accepts the candidate. If all
                                ' four candidates return True, the loop ends on zonepick = 4 and
                                ' DZone(x) stays unchanged.
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 4
                        ' From 13, 19 or 22 the order is 6, 7, 5, 4.
                        Case 13, 19, 22
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 6
                                    Case 2
                                        zonepicked = 7
                                    Case 3
                                        zonepicked = 5
                                    Case 4
                                        zonepicked = 4
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 4
                        ' From 12 or 18 there are five candidates, 5, 6, 4, 3 and 7, so the loop
                        ' runs up to zonepick = 5.
                        Case 12, 18
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 5
                                    Case 2
                                        zonepicked = 6
                                    Case 3
                                        zonepicked = 4
                                    Case 4
                                        zonepicked = 3
                                    Case 5
                                        zonepicked = 7
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 5
                        ' From 11 the order is 4, 5, 3, 6, 2.
                        Case 11
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 4
                                    Case 2
                                        zonepicked = 5
                                    Case 3
                                        zonepicked = 3
                                    Case 4
                                        zonepicked = 6
                                    Case 5
                                        zonepicked = 2
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 5
                        ' From 10 or 17 the order is 3, 4, 2, 5, 1.
                        Case 10, 17
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 3
                                    Case 2
                                        zonepicked = 4
                                    Case 3
                                        zonepicked = 2
                                    Case 4
                                        zonepicked = 5
                                    Case 5
                                        zonepicked = 1
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 5
                        ' From 9, 16 or 21 the order is 2, 3, 1, 4.
                        Case 9, 16, 21
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 2
                                    Case 2
                                        zonepicked = 3
                                    Case 3
                                        zonepicked = 1
                                    Case 4
                                        zonepicked = 4
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 4
                        ' From 8, 15 or 23 the candidates run in plain order 1 to 4.
                        Case 8, 15, 23
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 1
                                    Case 2
                                        zonepicked = 2
                                    Case 3
                                        zonepicked = 3
                                    Case 4
                                        zonepicked = 4
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 4
                        Case Else
                    End Select
                ' Drop Back is the reverse of a blitz. It moves the defender from its current zone
                ' to a higher-numbered zone, chosen from a short candidate list.
                Case 37
                    lblDefAction.Text = lblDefAction.Text & defpick & " Drop Back.."
                    ' The branches chain together. Across repeated drop-backs a defender goes from
                    ' 1–7, to 8–14 or 23–24, to 15–20, and finally to 21 or 22.
                    Select Case DZone(x) 'zone3
                        ' From zone 1 the candidates are 8, 23 and then 9.
                        Case 1
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 8
                                    Case 2
                                        zonepicked = 23
                                    Case 3
                                        zonepicked = 9
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 3
                        ' Here the candidates are offsets from the current zone. From zone 3 the
                        ' tries are 3 + 7 = 10, then 3 + 8 = 11, then 3 + 6 = 9. The offsets stay
                        ' valid while the loop runs because DZone(x) is changed only when the loop
                        ' exits.
                        Case 2, 3, 4, 5, 6
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = DZone(x) + 7
                                    Case 2
                                        zonepicked = DZone(x) + 8
                                    Case 3
                                        zonepicked = DZone(x) + 6
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 3
                        ' From zone 7 the order is 14, 24, 13.
                        Case 7
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 14
                                    Case 2
                                        zonepicked = 24
                                    Case 3
                                        zonepicked = 13
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 3
                        ' From 8, 9 or 23 the order is 15, 16, 17.
                        Case 8, 9, 23
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 15
                                    Case 2
                                        zonepicked = 16
                                    Case 3
                                        zonepicked = 17
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 3
                        ' From 10, 11 or 12 only 17 and 18 are possible, and 18 is tested on both
                        ' the second and third try.
                        Case 10, 11, 12
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 17
                                    Case 2
                                        zonepicked = 18
                                    Case 3
                                        zonepicked = 18
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 3
                        ' From 13, 14 or 24 the order is 19, 20, 18.
                        Case 13, 14, 24
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 19
                                    Case 2
                                        zonepicked = 20
                                    Case 3
                                        zonepicked = 18
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 3
                        ' From 15 to 20 there are only two candidates, 21 and 22, so this loop
                        ' stops at zonepick = 2 instead of 3.
                        Case 15, 16, 17, 18, 19, 20
                            zonepick = 0
                            zoneloop2 = 0
                            Do
                                zonepick = zonepick + 1
                                Select Case zonepick
                                    Case 1
                                        zonepicked = 21
                                    Case 2
                                        zonepicked = 22
                                End Select
                                If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                    DZone(x) = zonepicked
                                    zoneloop2 = 2
                                End If
                            Loop Until zoneloop2 = 2 Or zonepick = 2
                        ' A defender already in 21 or 22 is not moved. Unlisted zones are not
                        ' moved either.
                        Case 21, 22
                        Case Else
                    End Select
                ' A stunt exchanges zones with the defender in a neighbouring zone. Zones 1 to 7
                ' each have one fixed neighbour, except 4, which picks a side at random. A
                ' defender in any other zone is not moved, but the Stunt text is still appended.
                Case 51 'Stunt
                    lblDefAction.Text = lblDefAction.Text & defpick & " Stunt.."
                    Select Case DZone(x)
                        Case 1 'redward
                            ' The first defender found in the target zone, scanning from index 0,
                            ' takes the stunting defender's old zone. If none is found, y ends at
                            ' 11 and the check after the loop moves the stunting defender alone.
                            For y = 0 To 10
                                If DZone(y) = 2 Then
                                    DZone(y) = 1
                                    DZone(x) = 2
                                    Exit For
                                End If
                            Next
                            ' y is 11 only when the loop ran to the end without Exit For. In that
                            ' case nobody is displaced and the defender simply moves to zone 2.
                            If y = 11 Then
                                DZone(x) = 2
                            End If
                        ' Zone 2 swaps with zone 3. The case below swaps 3 with 2, so two stunting
                        ' defenders at 2 and 3 can undo each other's move within one call.
                        Case 2 'linblitz .
                            For y = 0 To 10
                                If DZone(y) = 3 Then
                                    DZone(y) = 2
                                    DZone(x) = 3
                                    Exit For
                                End If
                            Next
                            If y = 11 Then
                                DZone(x) = 3
                            End If
                        Case 3 'lincent2 .
                            For y = 0 To 10
                                If DZone(y) = 2 Then
                                    DZone(y) = 3
                                    DZone(x) = 2
                                    Exit For
                                End If
                            Next
                            If y = 11 Then
                                DZone(x) = 2
                            End If
                        Case 4 'lout f
                            ' VB.Int(VB.Rnd(1) * 2) gives 0 or 1 with roughly equal chance. A
                            ' result of 0 sends the defender toward zone 3, and 1 sends it toward
                            ' zone 5.
                            If VB.Int(VB.Rnd(1) * 2) = 0 Then
                                For y = 0 To 10
                                    If DZone(y) = 3 Then
                                        DZone(y) = 4
                                        DZone(x) = 3
                                        Exit For
                                    End If
                                Next
                                If y = 11 Then
                                    DZone(x) = 3
                                End If
                            Else
                                For y = 0 To 10
                                    If DZone(y) = 5 Then
                                        DZone(y) = 4
                                        DZone(x) = 5
                                        Exit For
                                    End If
                                Next
                                If y = 11 Then
                                    DZone(x) = 5
                                End If
                            End If
                        ' Zones 5, 6 and 7 each swap with the zone numbered one lower, using the
                        ' same swap and fallback pattern as above.
                        Case 5 'lfront .
                            For y = 0 To 10
                                If DZone(y) = 4 Then
                                    DZone(y) = 5
                                    DZone(x) = 4
                                    Exit For
                                End If
                            Next
                            If y = 11 Then
                                DZone(x) = 4
                            End If
                        Case 6 'routfin .
                            For y = 0 To 10
                                If DZone(y) = 5 Then
                                    DZone(y) = 6
                                    DZone(x) = 5
                                    Exit For
                                End If
                            Next
                            If y = 11 Then
                                DZone(x) = 5
                            End If
                        Case 7 'rpostedge ..
                            For y = 0 To 10
                                If DZone(y) = 6 Then
                                    DZone(y) = 7
                                    DZone(x) = 6
                                    Exit For
                                End If
                            Next
                            If y = 11 Then
                                DZone(x) = 6
                            End If
                    End Select
                ' For Conc Run, the candidate zones depend on both OZone(5) and the defender's
                ' current zone. The counters are reset once here because only one of the nested
                ' search loops below can run.
                Case 52
                    lblDefAction.Text = lblDefAction.Text & defpick & " Conc Run.."
                    zonepick = 0
                    zoneloop2 = 0
                    ' Only the OZone(5) values listed in the three groups lead to a move. For any
                    ' other value the defender stays put, but the Conc Run text has already been
                    ' added.
                    Select Case OZone(5)
                        ' In the first OZone(5) group, defenders in 14/24, 10–12 or 8/9/23 try the
                        ' lists 12,4,5 / 23,9,1 / 1,2,1. Zone 1 appears twice in the last list, so
                        ' effectively only two distinct zones are tried.
                        Case 2, 3, 7, 8, 9, 33, 35
                            Select Case DZone(x)
                                Case 14, 24
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 12
                                            Case 2
                                                zonepicked = 4
                                            Case 3
                                                zonepicked = 5
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case 10, 11, 12
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 23
                                            Case 2
                                                zonepicked = 9
                                            Case 3
                                                zonepicked = 1
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case 8, 9, 23
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 1
                                            Case 2
                                                zonepicked = 2
                                            Case 3
                                                zonepicked = 1
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                ' These zones, and any unlisted ones, are never moved by Conc Run
                                ' in any OZone(5) group.
                                Case 13, 15, 16, 17, 18, 19, 20, 21, 22
                                Case Else
                            End Select
                        ' In the second group the lists are 7,6,7 / 24,13,7 / 10,3,4. Zone 7 is
                        ' tested twice for a defender starting in 14 or 24.
                        Case 4, 5, 6, 10, 11, 12, 27, 34, 36, 37
                            Select Case DZone(x)
                                Case 14, 24
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 7
                                            Case 2
                                                zonepicked = 6
                                            Case 3
                                                zonepicked = 7
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case 10, 11, 12
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 24
                                            Case 2
                                                zonepicked = 13
                                            Case 3
                                                zonepicked = 7
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case 8, 9, 23
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 10
                                            Case 2
                                                zonepicked = 3
                                            Case 3
                                                zonepicked = 4
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case 13, 15, 16, 17, 18, 19, 20, 21, 22
                                Case Else
                            End Select
                        ' When OZone(5) is 38 or 39, the lists are 12,4,5 / 3,4,5 / 10,3,4. Unlike
                        ' the other groups, this one has no explicit case for zones 13 and 15–22,
                        ' but Case Else leaves those zones unmoved in the same way.
                        Case 38, 39
                            Select Case DZone(x)
                                Case 14, 24 'zone3
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 12
                                            Case 2
                                                zonepicked = 4
                                            Case 3
                                                zonepicked = 5
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case 10, 11, 12 'zone2
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 3
                                            Case 2
                                                zonepicked = 4
                                            Case 3
                                                zonepicked = 5
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case 8, 9, 23
                                    Do
                                        zonepick = zonepick + 1
                                        Select Case zonepick
                                            Case 1
                                                zonepicked = 10
                                            Case 2
                                                zonepicked = 3
                                            Case 3
                                                zonepicked = 4
                                        End Select
                                        If ZoneChecker2(zonepicked, x, zoneloop2) = False Then
                                            DZone(x) = zonepicked
                                            zoneloop2 = 2
                                        End If
                                    Loop Until zoneloop2 = 2 Or zonepick = 3
                                Case Else
                            End Select
                        ' Other OZone(5) values cause no move.
                        Case Else
                    End Select
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Runs one snap in a fixed order: dice and cover setup, offense movement, defense movement,
    ''' then Identify and Gamer. The Conc Run case in DefMovements reads OZone(5) after MoveOffense
    ''' has already run.
    ''' </summary>
    Public Sub SnapBall()
        ' DownInfluence is set to 2 at the start of every snap, before any of the calls below.
        DownInfluence = 2
        ' The defence action label is made visible here. DefMovements appends to its text during
        ' this snap.
        lblDefAction.Visible = True
        Dim GameLogic As Short = 0
        'prefers offense cover to defense 
        Call ThrowDice()
        Call SetCoverMan()
        ' Each movement step has its own Try, so a failure shows a message box naming that step
        ' and the later steps still run with whatever state was left behind.
        Try
            Call MoveOffense()
        Catch ex As Exception
            MsgBox("error in MoveOffense")
        End Try
        Try
            ' If DefMovements throws partway through, the defenders before the failing index keep
            ' their new zones and the rest keep their old ones.
            Call DefMovements()
        Catch ex As Exception
            MsgBox("error in DefMovements")
        End Try
        ' Identify runs after both sides have moved, whether or not either movement step failed.
        Try
            Call Identify()
        Catch ex As Exception
            MsgBox("error in Identify")
        End Try
        ' This runs after Identify. CommandButtonSituation is set to 1 before Gamer is called.
        CommandButtonSituation = 1
        Gamer()
        ' DefenseReady and GameCounter are reset only after Gamer returns, so Gamer still sees the
        ' values they had before this assignment.
        DefenseReady = 0
        GameCounter = 1
    End Sub

#End Region


End Class
