' Moves a player chosen on the draft form onto the current team's roster, using the random-access
' team and player files. AddMan turns the list selection into a player record, checks that
' player's availability flag for the current league and clears it, then writes him into the team's
' first empty roster slot and mirrors the row in List2. When the player's card link is "Y", a
' second available record with the same code number is added by a second pass of the same loop.
' The roster is then shell-sorted by record number and saved, and the player, team and top-five
' displays are refreshed.
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form
Public Sub AddMan()
    Dim X, Y, z, w As Int16, HoldCode As String
    Dim Names As String, ReadIn As Int16
    Dim HoldRoster(100) As Int16, TopPlayer As Int16
    Dim PlayerRecord As Int16, WSort As Int16, FirstRecord As Int16
    ' With "All", the list rows follow the file one to one from StartPlayerList. Otherwise the
    ' list holds only records whose Position1 matches combo2, so the file is rescanned to find the
    ' (SelectedIndex+1)th match.
    If combo2.Text = "All" Then
        PlayerRecord = StartPlayerList + List1.SelectedIndex()
    Else
        Dim Counter1 As Int16 = 0, Counter2 As Int16 = 0
        ' Counter1 counts every record read and Counter2 counts only matches. For example, with
        ' SelectedIndex 1 and matches at offsets 2 and 4, the loop exits when Counter1 is 5,
        ' giving StartPlayerList + 4.
        For X = StartPlayerList To CType(PlayerBritero2006.PlayerLastRecord, Int16)
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, X)
            Counter1 = Counter1 + 1
            If Trim(PlayerBritero2006.Player.Position1) = Trim(combo2.Text) Then
                Counter2 = Counter2 + 1
            End If
            If Counter2 - 1 = List1.SelectedIndex Then Exit For
        Next
        PlayerRecord = StartPlayerList + Counter1 - 1
    End If
    FirstRecord = PlayerRecord
    w = 0
    List2.SelectedIndex = 0
    ' z counts passes: pass 1 adds the chosen player, and pass 2 runs only when a linked second
    ' card is found. Setting z to 2 ends the loop.
    Do
        z = z + 1
        ReadIn = 0
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        For X = 1 To 100
            If TeamBritero.Team.Players(X) = 0 Then Exit For
        Next
        ' On the second pass, a full roster still falls through to sort and save the first card.
        ' On the first pass nothing has changed yet, so the method just leaves.
        If X = 0 Or X = 101 Then
            MsgBox("Roster already contains 100 players.")
            If z > 1 Then
                PlayerRecord = FirstRecord
                Exit Do
            End If
            Exit Sub
        End If
        If PlayerRecord = 0 Then Exit Sub

        FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, PlayerRecord)
        ' Only the status field for the current league 1 to 5 is checked and then set to "N"; any
        ' other league number skips both steps.
        Select Case LeagueBritero.LeagueCurrentRecord
            Case 1
                If Trim(PlayerBritero2006.Player.League1Status) <> "A" Then
                    MsgBox("That player is not available.")
                    Exit Sub
                End If
            Case 2
                If Trim(PlayerBritero2006.Player.League2Status) <> "A" Then
                    MsgBox("That player is not available.")
                    Exit Sub
                End If
            Case 3
                If Trim(PlayerBritero2006.Player.League3Status) <> "A" Then
                    MsgBox("That player is not available.")
                    Exit Sub
                End If
            Case 4
                If Trim(PlayerBritero2006.Player.League4Status) <> "A" Then
                    MsgBox("That player is not available.")
                    Exit Sub
                End If
            Case 5
                If Trim(PlayerBritero2006.Player.League5Status) <> "A" Then
                    MsgBox("That player is not available.")
                    Exit Sub
                End If
        End Select
        Select Case LeagueBritero.LeagueCurrentRecord
            Case 1
                PlayerBritero2006.Player.League1Status = "N"
            Case 2
                PlayerBritero2006.Player.League2Status = "N"
            Case 3
                PlayerBritero2006.Player.League3Status = "N"
            Case 4
                PlayerBritero2006.Player.League4Status = "N"
            Case 5
                PlayerBritero2006.Player.League5Status = "N"
        End Select
        FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, PlayerRecord)
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        For X = 1 To 100
            If TeamBritero.Team.Players(X) = 0 Then
                TeamBritero.Team.Players(X) = PlayerRecord
                ' The name is cut to 18 characters and padded out to 19 columns, so "Smith, John"
                ' gets 8 spaces before the position and the five ratings.
                Names = Trim(PlayerBritero2006.Player.LastName) + ", " + Trim(PlayerBritero2006.Player.FirstName)
                If Len(Names) > 18 Then Names = Mid(Names, 1, 18)
                Names = Names + Space(19 - Len(Names)) + PlayerBritero2006.Player.Position1 + " " + PlayerBritero2006.Player.RatingA(0).ToString + " " + PlayerBritero2006.Player.RatingB(0).ToString + " " + PlayerBritero2006.Player.RatingC(0).ToString + " " + PlayerBritero2006.Player.RatingD(0).ToString + " " + PlayerBritero2006.Player.RatingE(0).ToString
                ' List2 rows are indexed from 0 while roster slots start at 1, so slot X replaces
                ' row X - 1.
                List2.Items.RemoveAt(X - 1)
                List2.Items.Insert(X - 1, Names)
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                Exit For
            End If
        Next
        ' HoldRoster keeps slots 1 to 100 of the saved roster as the sort input; index 0 is never
        ' used.
        For X = 1 To 100
            HoldRoster(X) = TeamBritero.Team.Players(X)
        Next
        FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, PlayerRecord)
        HoldCode = PlayerBritero2006.Player.CodeNumber
        ' The search scans the whole player file for another record with the same CodeNumber that
        ' is still available in this league. If the For runs out, X ends at PlayerLastRecord + 1
        ' and the loop ends.
        If Trim(PlayerBritero2006.Player.CardLink) = "Y" And z < 2 Then
            For X = 1 To CType(PlayerBritero2006.PlayerLastRecord, Int16)
                FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, X)
                ReadIn = 0
                Select Case LeagueBritero.LeagueCurrentRecord
                    Case 1
                        If Trim(PlayerBritero2006.Player.League1Status) = "A" Then ReadIn = 1
                    Case 2
                        If Trim(PlayerBritero2006.Player.League2Status) = "A" Then ReadIn = 1
                    Case 3
                        If Trim(PlayerBritero2006.Player.League3Status) = "A" Then ReadIn = 1
                    Case 4
                        If Trim(PlayerBritero2006.Player.League4Status) = "A" Then ReadIn = 1
                    Case 5
                        If Trim(PlayerBritero2006.Player.League5Status) = "A" Then ReadIn = 1
                End Select
                If PlayerBritero2006.Player.CodeNumber = HoldCode And X <> PlayerRecord And ReadIn = 1 Then
                    MsgBox("This player has two cards.  His second card is also being added to this roster.")
                    ' Leaving z at 1 makes the Do repeat, so the next pass raises z to 2 and adds
                    ' this record by the same steps.
                    PlayerRecord = X
                    Exit For
                End If
            Next
            If X > CType(PlayerBritero2006.PlayerLastRecord, Int16) Then z = 2
        Else
            z = 2
        End If
    Loop Until z = 2
    ' Shell sort with gaps 50, 25, 12, 6, 3, 1 orders the roster by record number, ascending. An
    ' empty slot taken as the key is stored as 10000, which ranks it above real record numbers.
    WSort = 100 \ 2
    Do While WSort >= 1
        For X = WSort + 1 To 100
            TopPlayer = HoldRoster(X)
            If TopPlayer = 0 Then TopPlayer = 10000
            For Y = CType(X - WSort, Int16) To 1 Step -WSort
                If TopPlayer < HoldRoster(Y) Then
                    HoldRoster(Y + WSort) = HoldRoster(Y)
                Else
                    Exit For
                End If
            Next
            HoldRoster(Y + WSort) = TopPlayer
        Next
        WSort = WSort \ 2
    Loop
    ' Slots holding 10000 are turned back into 0 before the sorted roster replaces the team's
    ' player list.
    For X = 1 To 100
        If HoldRoster(X) = 10000 Then HoldRoster(X) = 0
        TeamBritero.Team.Players(X) = HoldRoster(X)
    Next
    FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
    ShowPlayers()
    ShowTeam()
    ' FirstRecord is the chosen player and PlayerRecord is the last card added, so with a
    ' linked card both records are cleared.
    Top5(FirstRecord) = 0
    Top5(PlayerRecord) = 0
    ShowTop5()
    ' Re-reads the saved team record; the loop leaves X at the first empty slot of the sorted
    ' roster.
    FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
    For X = 1 To 100
        If TeamBritero.Team.Players(X) = 0 Then Exit For
    Next
End Sub

End Class
