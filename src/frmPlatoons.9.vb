' Places the player selected in List1 into one slot of the platoon picked by the shared Platoon
' value, once the slot is open, the player is not already there and the player's positions fit the
' slot. The team record is read with FileGet from TeamNum at TeamCurrentRecord, and the player
' record comes from PlayerNum. On success the slot is set in the Team array for that platoon and
' mirrored into PlayerUsed, then Team is written back with FilePut and the matching Plat routine
' is called. Platoon 1 to 10 uses the OPackage and DPackage arrays, 11 to 15 the kick, punt and
' field goal arrays, and 16 to 18 the OBackups, DBackups and SBackups arrays. Each failed check
' leaves before any write, and all of them except the empty-player check show a MsgBox.
Option Strict Off
Option Explicit On
Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x is the slot to fill, with 12 meaning "find the first open slot". The chosen slot then
    ''' indexes both the Team array for the current platoon and PlayerUsed, so the two stay in step.
    ''' </summary>
    Public Sub AddPlayer(ByVal x As Short)

        '*******************************************************
        'See if there is an open platoon slot
        Dim y As Integer
        Dim I As Short
        ' Stays -1 when x is 12 and no label counts as open, which makes the range check below
        ' reject the call.
        Dim Openslot As Integer = -1

        ' The search walks the eleven labels in order and stops at the first open one. For
        ' example, if labels 0 to 2 hold names and lblPlatoon3 holds only spaces, Trim gives
        ' length 0, which is 4 or less, so Openslot becomes 3.
        If x = 12 Then
            For I = 0 To 10
                Select Case I
                    ' A label whose trimmed text is 4 characters or fewer counts as an empty slot,
                    ' so short placeholder text still reads as open.
                    Case 0 : If Len(Trim(lblPlatoon0.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 1 : If Len(Trim(lblPlatoon1.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 2 : If Len(Trim(lblPlatoon2.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 3 : If Len(Trim(lblPlatoon3.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 4 : If Len(Trim(lblPlatoon4.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 5 : If Len(Trim(lblPlatoon5.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 6 : If Len(Trim(lblPlatoon6.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 7 : If Len(Trim(lblPlatoon7.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 8 : If Len(Trim(lblPlatoon8.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 9 : If Len(Trim(lblPlatoon9.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                    Case 10 : If Len(Trim(lblPlatoon10.Text)) <= 4 Then Openslot = I : GoTo FoundSlot
                End Select
            Next I
        Else
            ' Any other x is taken as the slot itself, unchecked, except for the 0 to 11 range
            ' test that follows.
            Openslot = x
        End If
foundSlot:
        ' The upper bound lets slot 11 through, although the label search only ever returns 0 to
        ' 10.
        If Openslot < 0 Or Openslot > 11 Then
            MsgBox("Must empty a platoon slot, first.")
            Exit Sub
        End If

        y = List1.SelectedIndex
        ' Reloads the team record so the placement works on the stored copy, not on one left over
        ' from an earlier call.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' Team.Players is indexed from 1 while the list index starts at 0, so list row 0 maps to
        ' Players(1).
        MovePlayer = Team.Players(List1.SelectedIndex + 1)
        ' A zero or negative entry means the list row has no player record, so the method stops
        ' without a message.
        If MovePlayer <= 0 Then Exit Sub
        ' The duplicate check covers only platoons below 16. The backup platoons 16 to 18 can hold
        ' a player that already appears in PlayerUsed.
        If Platoon < 16 Then
            For I = 0 To 10
                If PlayerUsed(I) = MovePlayer Then
                    MsgBox("Player is already on this platoon.")
                    Exit Sub
                End If
            Next I
        End If

        ' The player record for MovePlayer supplies the CardLink, CodeNumber and position fields
        ' used by every check below.
        FileGet(PlayerNum, Player, MovePlayer)
        Dim movecode As String
        ' Linked cards share one CodeNumber. The loop reads each occupied slot's player record and
        ' rejects the move when a different record with the same code is already placed.
        If Trim(Player.CardLink) = "Y" Then  'If they have two cards, check to see if the
            movecode = Player.CodeNumber     'other is on the same platoon
            For I = 0 To 10
                ' Slots holding 0 are empty and are skipped, so no record is read for them.
                If PlayerUsed(I) <> 0 Then
                    'If same player but different card number (old list):
                    FileGet(PlayerNum, Player, PlayerUsed(I))
                    ' Comparing record numbers keeps the player from clashing with its own card,
                    ' because that case was already handled by the duplicate check above.
                    If PlayerUsed(I) <> MovePlayer And Player.CodeNumber = movecode Then
                        MsgBox("This player has two cards, and one is already on this platoon.")
                        Exit Sub
                    End If
                End If
          Next I
        End If
        ' The linked-card loop overwrote the shared Player with other records, so the moving
        ' player has to be read again before its positions are taken.
        FileGet(PlayerNum, Player, MovePlayer)
        Dim Position1 As String
        Dim Position2 As String
        Dim Position3 As String
        Dim Position4 As String
        Dim movetype As String = ""
        ' Trimming lets the fixed-length record fields compare equal to short codes such as "WR".
        Position1 = Trim(Player.position1)
        Position2 = Trim(Player.position2)
        Position3 = Trim(Player.position3)
        ' Position4 is filled only from a real secondary position: not "none", and not beginning
        ' with a NUL or a space. Otherwise it stays Nothing, which VB compares as an empty string,
        ' so it matches no position code.
        If Player.SecondaryPosition.Trim() <> "none" And Asc(Mid(Player.SecondaryPosition, 1, 1)) <> 0 And Asc(Mid(Player.SecondaryPosition, 1, 1)) <> 32 Then Position4 = Player.SecondaryPosition.Trim()

        ' Platoons 11 to 15 limit only their last slots (9 and 10 for returns, 10 for kicks).
        ' Every other slot accepts any player.
        If Platoon >= 11 And Platoon <= 15 Then
            Select Case Platoon
                Case 11
                    ' A kickoff returner in slot 9 or 10 must list WR, RB, CB, S or TE as
                    ' Position1 or Position2. Position3 and Position4 are not checked here.
                    If Openslot = 9 Or Openslot = 10 Then
                        If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "RB" And Position2 <> "RB" And Position1 <> "CB" And Position2 <> "CB" And Position1 <> "S" And Position2 <> "S" And Position1 <> "TE" And Position2 <> "TE" Then
                            MsgBox("This player does not return kicks")
                            Exit Sub
                        Else
                            Team.KORetPackage(Openslot) = MovePlayer
                        End If
                    Else
                        Team.KORetPackage(Openslot) = MovePlayer
                    End If
                    ' Every path that reaches this line has already stored the same value, so the
                    ' slot ends up holding MovePlayer whichever branch ran.
                    Team.KORetPackage(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    ' The team record is saved straight away, so the placement is on disk before
                    ' the platoon routine runs.
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatKORet()
                Case 12
                    ' Punt returners follow the kickoff rule, and also accept RB, WR, CB or S as
                    ' Position3.
                    If Openslot = 9 Or Openslot = 10 Then
                        If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "RB" And Position2 <> "RB" And Position1 <> "CB" And Position2 <> "CB" And Position1 <> "S" And Position2 <> "S" And Position1 <> "TE" And Position2 <> "TE" And Position3 <> "RB" And Position3 <> "WR" And Position3 <> "CB" And Position3 <> "S" Then
                            MsgBox("This player does not return punts")
                            Exit Sub
                        Else
                            Team.PTRetPackage(Openslot) = MovePlayer
                        End If
                    Else
                        Team.PTRetPackage(Openslot) = MovePlayer
                    End If
                    Team.PTRetPackage(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatPTRet()
                Case 13
                    ' Only slot 10 of this platoon is checked: any of the four positions reading K
                    ' or P qualifies. A player with Position1 "P", for example, passes.
                    If Openslot = 10 Then
                        If Position1 <> "K" And Position2 <> "K" And Position1 <> "P" And Position2 <> "P" And Position3 <> "P" And Position3 <> "K" And Position4 <> "P" And Position4 <> "K" Then
                            MsgBox("This player does not kickoff")
                            Exit Sub
                        Else
                            Team.KOPackage(Openslot) = MovePlayer
                        End If
                    Else
                        Team.KOPackage(Openslot) = MovePlayer
                    End If
                    Team.KOPackage(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatKOCov()
                Case 14
                    If Openslot = 10 Then
                        ' Slot 10 needs P in some position, and the kicking slot of platoon 15
                        ' below needs K in the same way.
                        If Position1 <> "P" And Position2 <> "P" And Position3 <> "P" And Position4 <> "P" Then
                            MsgBox("This player does not play Punter")
                            Exit Sub
                        Else
                            Team.PTPackage(Openslot) = MovePlayer
                        End If
                    Else
                        Team.PTPackage(Openslot) = MovePlayer
                    End If
                    Team.PTPackage(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatPTCov()
                Case 15
                    If Openslot = 10 Then
                        ' Platoon 15 stores into Team.FieldGoal once per branch and has no further
                        ' store after the If.
                        If Position1 <> "K" And Position2 <> "K" And Position3 <> "K" And Position4 <> "K" Then
                            MsgBox("This player does not play Kicker")
                            Exit Sub
                        Else
                            Team.FieldGoal(Openslot) = MovePlayer
                        End If
                    Else
                        Team.FieldGoal(Openslot) = MovePlayer
                    End If
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatFG()
            End Select
        End If

        ' For platoons 1 to 10, movetype stays empty when the player fits. It is set to the
        ' missing position's label as soon as the slot's rule fails, and that label becomes the
        ' message text.
        If Platoon >= 1 And Platoon <= 10 Then
            Select Case Platoon
                Case 1
                    Select Case Openslot
                        ' Slot 0 of every offensive package needs QB in one of the four positions.
                        Case 0 : If Position1 <> "QB" And Position2 <> "QB" And Position3 <> "QB" And Position4 <> "QB" Then movetype = "QB"
                        ' The receiver, tight end and back slots all accept a player listing WR,
                        ' TE or RB anywhere, so the label only names the slot. For example,
                        ' Position1 "RB" in slot 1 leaves movetype empty and the player is placed.
                        Case 1, 2 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "WR"
                        Case 3 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "TE"
                        Case 4, 5 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "RB"
                        ' Line slots accept a matching T, G or C in Position1 to Position3, or
                        ' "OL" in Position4. A secondary position of "T", "G" or "C" is not
                        ' counted.
                        Case 6, 10 : If Position1 <> "T" And Position2 <> "T" And Position3 <> "T" And Position4 <> "OL" Then movetype = "T"
                        Case 7, 9 : If Position1 <> "G" And Position2 <> "G" And Position3 <> "G" And Position4 <> "OL" Then movetype = "G"
                        Case 8 : If Position1 <> "C" And Position2 <> "C" And Position3 <> "C" And Position4 <> "OL" Then movetype = "C"
                    End Select
                    ' Only platoon 1's message adds the record number of MovePlayer after the
                    ' position name.
                    If movetype <> "" Then MsgBox("This player does not play " & movetype & " " & MovePlayer.ToString) : Exit Sub
                    ' The slot in OPackage1 matches the slot in PlayerUsed, so later duplicate
                    ' checks for this platoon see the new player.
                    Team.OPackage1(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatOffPro()
                Case 2
                    Select Case Openslot
                        Case 0 : If Position1 <> "QB" And Position2 <> "QB" And Position3 <> "QB" And Position4 <> "QB" Then movetype = "QB"
                        Case 2 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "WR"
                        Case 1, 3 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "TE"
                        Case 4, 5 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "RB"
                        Case 6, 10 : If Position1 <> "T" And Position2 <> "T" And Position3 <> "T" And Position4 <> "OL" Then movetype = "T"
                        Case 7, 9 : If Position1 <> "G" And Position2 <> "G" And Position3 <> "G" And Position4 <> "OL" Then movetype = "G"
                        Case 8 : If Position1 <> "C" And Position2 <> "C" And Position3 <> "C" And Position4 <> "OL" Then movetype = "C"
                    End Select
                    ' Platoon 2 uses the same rules as platoon 1, with slots 1 and 3 labelled TE
                    ' and slot 2 labelled WR.
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.OPackage2(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatOffShort()
                Case 3
                    Select Case Openslot
                        Case 0 : If Position1 <> "QB" And Position2 <> "QB" And Position3 <> "QB" And Position4 <> "QB" Then movetype = "QB"
                        ' Platoon 3 labels slots 1, 2 and 4 as WR, and all of them accept any of
                        ' WR, TE or RB.
                        Case 1, 2, 4 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "WR"
                        Case 3 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "TE"
                        Case 5 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "RB"
                        Case 6, 10 : If Position1 <> "T" And Position2 <> "T" And Position3 <> "T" And Position4 <> "OL" Then movetype = "T"
                        Case 7, 9 : If Position1 <> "G" And Position2 <> "G" And Position3 <> "G" And Position4 <> "OL" Then movetype = "G"
                        Case 8 : If Position1 <> "C" And Position2 <> "C" And Position3 <> "C" And Position4 <> "OL" Then movetype = "C"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.OPackage3(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatOffLong()
                Case 4
                    Select Case Openslot
                        Case 0 : If Position1 <> "QB" And Position2 <> "QB" And Position3 <> "QB" And Position4 <> "QB" Then movetype = "QB"
                        ' Platoon 4 treats slots 1 to 4 as receiver slots, with slot 5 the only
                        ' back.
                        Case 1, 2, 3, 4 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "WR"
                        Case 5 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "RB"
                        Case 6, 10 : If Position1 <> "T" And Position2 <> "T" And Position3 <> "T" And Position4 <> "OL" Then movetype = "T"
                        Case 7, 9 : If Position1 <> "G" And Position2 <> "G" And Position3 <> "G" And Position4 <> "OL" Then movetype = "G"
                        Case 8 : If Position1 <> "C" And Position2 <> "C" And Position3 <> "C" And Position4 <> "OL" Then movetype = "C"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.OPackage4(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatOff4WR()
                Case 5
                    Select Case Openslot
                        Case 0 : If Position1 <> "QB" And Position2 <> "QB" And Position3 <> "QB" And Position4 <> "QB" Then movetype = "QB"
                        Case 1, 2 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "WR"
                        ' Platoon 5 labels slots 3 and 4 as TE, under the same WR, TE or RB rule
                        ' as its other skill slots.
                        Case 3, 4 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "TE"
                        Case 5 : If Position1 <> "WR" And Position2 <> "WR" And Position1 <> "TE" And Position2 <> "TE" And Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "WR" And Position4 <> "WR" And Position4 <> "TE" And Position4 <> "RB" Then movetype = "RB"
                        Case 6, 10 : If Position1 <> "T" And Position2 <> "T" And Position3 <> "T" And Position4 <> "OL" Then movetype = "T"
                        Case 7, 9 : If Position1 <> "G" And Position2 <> "G" And Position3 <> "G" And Position4 <> "OL" Then movetype = "G"
                        Case 8 : If Position1 <> "C" And Position2 <> "C" And Position3 <> "C" And Position4 <> "OL" Then movetype = "C"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.OPackage5(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatOffAce()
                Case 6
                    Select Case Openslot
                        ' In the defensive packages, line slots accept DE or DT in any of the four
                        ' positions. The number of DL, LB, CB and S slots changes from package to
                        ' package.
                        Case 0, 1, 2 : If Position1 <> "DE" And Position2 <> "DE" And Position1 <> "DT" And Position2 <> "DT" And Position3 <> "DT" And Position3 <> "DE" And Position4 <> "DE" And Position4 <> "DT" Then movetype = "DL"
                        Case 3, 4, 5, 6 : If Position1 <> "LB" And Position2 <> "LB" And Position3 <> "LB" And Position4 <> "LB" Then movetype = "LB"
                        Case 7, 8 : If Position1 <> "CB" And Position2 <> "CB" And Position3 <> "CB" And Position4 <> "CB" Then movetype = "CB"
                        Case 9, 10 : If Position1 <> "S" And Position2 <> "S" And Position3 <> "S" And Position4 <> "S" Then movetype = "S"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.DPackage1(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatDef344()
                Case 7
                    Select Case Openslot
                        ' Platoon 7 puts DL in slots 0 to 3 and leaves three LB slots, against
                        ' four in platoon 6.
                        Case 0, 1, 2, 3 : If Position1 <> "DE" And Position2 <> "DE" And Position1 <> "DT" And Position2 <> "DT" And Position3 <> "DT" And Position3 <> "DE" And Position4 <> "DE" And Position4 <> "DT" Then movetype = "DL"
                        Case 4, 5, 6 : If Position1 <> "LB" And Position2 <> "LB" And Position3 <> "LB" And Position4 <> "LB" Then movetype = "LB"
                        Case 7, 8 : If Position1 <> "CB" And Position2 <> "CB" And Position3 <> "CB" And Position4 <> "CB" Then movetype = "CB"
                        Case 9, 10 : If Position1 <> "S" And Position2 <> "S" And Position3 <> "S" And Position4 <> "S" Then movetype = "S"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.DPackage2(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatDef434()
                Case 8
                    Select Case Openslot
                        Case 0, 1, 2, 3, 4 : If Position1 <> "DE" And Position2 <> "DE" And Position1 <> "DT" And Position2 <> "DT" And Position3 <> "DT" And Position3 <> "DE" And Position4 <> "DE" And Position4 <> "DT" Then movetype = "DL"
                        Case 5, 6 : If Position1 <> "LB" And Position2 <> "LB" And Position3 <> "LB" And Position4 <> "LB" Then movetype = "LB"
                        Case 7, 8 : If Position1 <> "CB" And Position2 <> "CB" And Position3 <> "CB" And Position4 <> "CB" Then movetype = "CB"
                        ' Slot 9 of platoon 8 takes either a safety or a linebacker, so the
                        ' message names both.
                        Case 9 : If Position1 <> "S" And Position2 <> "S" And Position3 <> "S" And Position4 <> "S" And Position1 <> "LB" And Position2 <> "LB" And Position3 <> "LB" And Position4 <> "LB" Then movetype = "S or LB"
                        Case 10 : If Position1 <> "S" And Position2 <> "S" And Position3 <> "S" And Position4 <> "S" Then movetype = "S"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.DPackage3(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatDef524()
                Case 9
                    Select Case Openslot
                        ' Platoons 9 and 10 have no case for slots 0 and 3, so movetype stays
                        ' empty and any player is accepted there.
                        Case 1, 2 : If Position1 <> "DE" And Position2 <> "DE" And Position1 <> "DT" And Position2 <> "DT" And Position3 <> "DT" And Position3 <> "DE" And Position4 <> "DE" And Position4 <> "DT" Then movetype = "DL"
                        Case 4, 6 : If Position1 <> "LB" And Position2 <> "LB" And Position3 <> "LB" And Position4 <> "LB" Then movetype = "LB"
                        Case 7, 8 : If Position1 <> "CB" And Position2 <> "CB" And Position3 <> "CB" And Position4 <> "CB" Then movetype = "CB"
                        Case 9, 10 : If Position1 <> "S" And Position2 <> "S" And Position3 <> "S" And Position4 <> "S" Then movetype = "S"
                        ' DB slots accept CB or S in any of the four positions.
                        Case 5 : If Position1 <> "S" And Position2 <> "S" And Position1 <> "CB" And Position2 <> "CB" And Position3 <> "CB" And Position3 <> "S" And Position4 <> "CB" And Position4 <> "S" Then movetype = "DB"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.DPackage4(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatDef425()
                Case 10
                    Select Case Openslot
                        Case 1, 2 : If Position1 <> "DE" And Position2 <> "DE" And Position1 <> "DT" And Position2 <> "DT" And Position3 <> "DT" And Position3 <> "DE" And Position4 <> "DE" And Position4 <> "DT" Then movetype = "DL"
                        Case 5 : If Position1 <> "LB" And Position2 <> "LB" And Position3 <> "LB" And Position4 <> "LB" Then movetype = "LB"
                        ' Platoon 10 uses DB slots 4 and 6 and a single LB slot, 5.
                        Case 4, 6 : If Position1 <> "S" And Position2 <> "S" And Position1 <> "CB" And Position2 <> "CB" And Position3 <> "CB" And Position3 <> "S" And Position4 <> "CB" And Position4 <> "S" Then movetype = "DB"
                        Case 7, 8 : If Position1 <> "CB" And Position2 <> "CB" And Position3 <> "CB" And Position4 <> "CB" Then movetype = "CB"
                        Case 9, 10 : If Position1 <> "S" And Position2 <> "S" And Position3 <> "S" And Position4 <> "S" Then movetype = "S"
                    End Select
                    If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
                    Team.DPackage5(Openslot) = MovePlayer
                    PlayerUsed(Openslot) = MovePlayer
                    FilePut(TeamNum, Team, TeamCurrentRecord)
                    PlatDef416()
            End Select
        End If

        ' The offensive backup list has no duplicate check against PlayerUsed, because that check
        ' only ran for platoons below 16.
        If Platoon = 16 Then
            Select Case Openslot
                ' A line backup needs T, G or C in Position1, Position2 or Position3, or
                ' "OL" as the secondary position.
                Case 0, 1, 2 : If Position1 <> "T" And Position1 <> "G" And Position1 <> "C" And Position2 <> "T" And Position2 <> "G" And Position2 <> "C" And Position3 <> "T" And Position3 <> "G" And Position3 <> "C" And Position4 <> "OL" And Position4 <> "OL" And Position4 <> "OL" Then movetype = "OL"
                ' Slot 3 holds the backup QB. Slots 4 to 10 need an exact RB, WR or TE, with no
                ' cross-over between those positions.
                Case 3 : If Position1 <> "QB" And Position2 <> "QB" And Position3 <> "QB" And Position4 <> "QB" Then movetype = "QB"
                Case 4, 5, 6 : If Position1 <> "RB" And Position2 <> "RB" And Position3 <> "RB" And Position4 <> "RB" Then movetype = "RB"
                Case 7, 8, 9 : If Position1 <> "WR" And Position2 <> "WR" And Position3 <> "WR" And Position4 <> "WR" Then movetype = "WR"
                Case 10 : If Position1 <> "TE" And Position2 <> "TE" And Position3 <> "TE" And Position4 <> "TE" Then movetype = "TE"
            End Select
            If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
            ' OBackups, DBackups and SBackups are indexed by the same Openslot as PlayerUsed, like
            ' the starting packages.
            Team.OBackups(Openslot) = MovePlayer
            PlayerUsed(Openslot) = MovePlayer
            FilePut(TeamNum, Team, TeamCurrentRecord)
            PlatOffSubs()
        End If

        ' Slots 9 and 10 of the defensive backups have no case, so any player is accepted there.
        If Platoon = 17 Then
            Select Case Openslot
                ' A DL backup may also list "DL" itself in Position1 or Position2, which the
                ' starting packages do not accept.
                Case 0, 1, 2 : If Position1 <> "DE" And Position1 <> "DT" And Position1 <> "DL" And Position2 <> "DE" And Position2 <> "DT" And Position2 <> "DL" And Position3 <> "DT" And Position3 <> "DE" And Position4 <> "DT" And Position4 <> "DE" Then movetype = "DL"
                Case 3, 4, 5 : If Position1 <> "LB" And Position2 <> "LB" And Position3 <> "LB" And Position4 <> "LB" Then movetype = "LB"
                ' DB backups accept CB, S, or "DB" written in Position1 or Position2.
                Case 6, 7, 8 : If Position1 <> "CB" And Position1 <> "S" And Position1 <> "DB" And Position2 <> "CB" And Position2 <> "S" And Position2 <> "DB" And Position3 <> "CB" And Position3 <> "S" And Position4 <> "CB" And Position4 <> "S" Then movetype = "DB"
            End Select
            If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
            Team.DBackups(Openslot) = MovePlayer
            PlayerUsed(Openslot) = MovePlayer
            FilePut(TeamNum, Team, TeamCurrentRecord)
            PlatDefSubs()
        End If

        ' Special teams backups check only slots 0 to 3. Higher slots clear movetype and take
        ' anyone.
        If Platoon = 18 Then
            Select Case Openslot
                Case Is <= 3
                    ' Position1 and Position3 are the only positions read here. A player qualifies
                    ' with RB, WR, TE, LB, CB or S in either one, or with K or QB as Position1.
                    If Position1 <> "RB" And Position1 <> "WR" And Position1 <> "TE" And Position1 <> "LB" And Position1 <> "CB" And Position1 <> "S" And Position1 <> "K" And Position3 <> "WR" And Position3 <> "RB" And Position3 <> "TE" And Position3 <> "CB" And Position3 <> "S" And Position3 <> "LB" And Position1 <> "QB" Then movetype = "Kick Returner"
                Case Else : movetype = ""
            End Select
            If movetype <> "" Then MsgBox("This player does not play " & movetype) : Exit Sub
            ' After the SBackups slot is set and the team saved, PlatSpecSubs is called, just as
            ' each other platoon calls its own routine.
            Team.SBackups(Openslot) = MovePlayer
            PlayerUsed(Openslot) = MovePlayer
            FilePut(TeamNum, Team, TeamCurrentRecord)
            PlatSpecSubs()
        End If
    End Sub

End Class
