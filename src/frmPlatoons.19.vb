' Maintains the platoon and backup assignments kept in team records: one handler fills the backup
' lists, one sets each player's DefStats(14) from injury and position, and one scans team records
' for empty or off-roster platoon slots. All of them share the Team and Player buffers: a record
' is read with FileGet, changed in memory, and written back with FilePut to the same record
' number, so changes persist only once FilePut runs. Team normally holds the record at
' TeamCurrentRecord; the roster scan loads other teams into it and reloads the current one at the
' end. PlayerNotOnTeam overwrites Player whenever it reads a player.
Partial Public Class frmPlatoons
  Inherits System.Windows.Forms.Form

#Region " Local Variables "

  ''' <summary>
  ''' Sets DefStats(14) for the team's defensive backups, then its offensive backups, then its
  ''' OPackage1 players, writing each player record back immediately. Because the OPackage1 pass
  ''' runs last, a player listed both there and as a backup keeps the OPackage1 value.
  ''' </summary>
  Private Sub btnSpecialTmsTklFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpecialTmsTklFill.Click
    Dim X As Short
    ProgressBar1.Maximum = 3
    ProgressBar1.Value = 1
    FileGet(TeamNum, Team, TeamCurrentRecord)
    For X = 0 To 10
      ' A zero slot converts to False, so empty backup slots are skipped.
      If Team.DBackups(X) Then
        FileGet(PlayerNum, Player, Team.DBackups(X))
        ' Injury is read with Val, so non-numeric text counts as 0 and gives 3. Values 3 to 5 give
        ' 5, -4 and -5 give 0, and anything else, such as 7 or -1, gives 1.
        Select Case Val(Player.Injury)
          Case 3, 4, 5
            Player.DefStats(14) = 5
          Case 0, 1, 2
            Player.DefStats(14) = 3
          Case Else
            If Val(Player.Injury) = -4 OrElse Val(Player.Injury) = -5 Then
              Player.DefStats(14) = 0
            Else
              Player.DefStats(14) = 1
            End If
        End Select
        ' Linebackers and safeties get one more, so an LB with Injury 4 ends at 6, while a value
        ' of 0 stays 0.
        If (Player.Position1.Trim() = "LB" Or Player.Position1.Trim() = "S") And Player.DefStats(14) > 0 Then
          Player.DefStats(14) += 1
        End If
        FilePut(PlayerNum, Player, Team.DBackups(X))
      End If
    Next X
    ProgressBar1.Value = 2
    For X = 0 To 10
      ' Slot 3 is skipped; the auto-fill handler puts the QB backup in that slot.
      If Team.OBackups(X) <> 0 And X <> 3 Then
        FileGet(PlayerNum, Player, Team.OBackups(X))
        Select Case Val(Player.Injury)
          Case 3, 4, 5
            Player.DefStats(14) = 5
          Case 0, 1, 2
            Player.DefStats(14) = 3
          Case Else
            If Val(Player.Injury) = -4 OrElse Val(Player.Injury) = -5 Then
              Player.DefStats(14) = 0
            Else
              Player.DefStats(14) = 1
            End If
        End Select
        ' Linemen lose one, so a guard with Injury 1 ends at 2, and one with Injury -1 drops from
        ' 1 to 0. The greater-than-zero test keeps a 0 from going negative.
        If (Player.Position1.Trim() = "T" Or Player.Position1.Trim() = "G" Or Player.Position1.Trim() = "C") And Player.DefStats(14) > 0 Then
          Player.DefStats(14) -= 1
        End If
        FilePut(PlayerNum, Player, Team.OBackups(X))
      End If
    Next X
    ProgressBar1.Value = 3
    For X = 0 To 10
      If Team.OPackage1(X) <> 0 Then
        FileGet(PlayerNum, Player, Team.OPackage1(X))
        ' Every OPackage1 player is reset whatever the injury: centers get 1 and all others get 0.
        Player.DefStats(14) = 0
        If Player.Position1.Trim() = "C" Then
          Player.DefStats(14) = 1
        End If
        FilePut(PlayerNum, Player, Team.OPackage1(X))
      End If
    Next X
    ProgressBar1.Value = 0
  End Sub

  ''' <summary>
  ''' Replaces the backup lists with the values BestOffenseSub and BestDefenseSub return for each
  ''' group label and number, then saves the team. OBackups fills all eleven slots, with QB in slot
  ''' 3. DBackups fills only slots 0 to 8, so slots 9 and 10 keep whatever the record held, and
  ''' SBackups is not touched.
  ''' </summary>
  Private Sub btnAutoFillSubs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoFillSubs.Click
    Me.Cursor = Cursors.WaitCursor
    FileGet(TeamNum, Team, TeamCurrentRecord)
    ProgressBar1.Maximum = 5

    Team.OBackups(0) = BestOffenseSub("OL", 1)
    Team.OBackups(1) = BestOffenseSub("OL", 2)
    Team.OBackups(2) = BestOffenseSub("OL", 3)
    ProgressBar1.Value = 1
    Team.OBackups(3) = BestOffenseSub("QB", 1)
    Team.OBackups(4) = BestOffenseSub("RB", 1)
    Team.OBackups(5) = BestOffenseSub("RB", 2)
    ProgressBar1.Value = 2
    Team.OBackups(6) = BestOffenseSub("RB", 3)
    Team.OBackups(7) = BestOffenseSub("WR", 1)
    Team.OBackups(8) = BestOffenseSub("WR", 2)
    ProgressBar1.Value = 3
    Team.OBackups(9) = BestOffenseSub("WR", 3)
    Team.OBackups(10) = BestOffenseSub("TE", 1)

    Team.DBackups(0) = BestDefenseSub("DL", 1)
    Team.DBackups(1) = BestDefenseSub("DL", 2)
    Team.DBackups(2) = BestDefenseSub("DL", 3)
    ProgressBar1.Value = 4
    Team.DBackups(3) = BestDefenseSub("LB", 1)
    Team.DBackups(4) = BestDefenseSub("LB", 2)
    Team.DBackups(5) = BestDefenseSub("LB", 3)
    ProgressBar1.Value = 5
    Team.DBackups(6) = BestDefenseSub("DB", 1)
    Team.DBackups(7) = BestDefenseSub("DB", 2)
    Team.DBackups(8) = BestDefenseSub("DB", 3)

    ' Nothing is saved before this write, so if an earlier call fails, the record on file keeps
    ' its old backups.
    FilePut(TeamNum, Team, TeamCurrentRecord)
    ProgressBar1.Value = 0
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub List1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List1.MouseMove
    '******************************************************************************************
    ' This code is used in the MouseOver event of any listbox that is to have items in it
    ' that are larger than can show in the listbox.  It displays the full listitem in a
    ' tooltip whenever a listitem cannot be fully displayed due to the width of the listbox.
    '******************************************************************************************
    Dim nIndex As Integer

    If TypeOf sender Is ListBox Then
      Dim c As ListBox = CType(sender, ListBox)
      Dim pt As Point = New Point(e.X, e.Y)
      '******************************************************************************************
      ' Get the displayed item being hovered over, if any
      '******************************************************************************************
      nIndex = c.IndexFromPoint(pt)
      ' IndexFromPoint gives -1 when the pointer is not over an item, and the range check stops
      ' Items from being indexed out of bounds. The tooltip is set on every move over an item,
      ' whatever the item's width.
      If nIndex >= 0 AndAlso nIndex < c.Items.Count Then

        '******************************************************************************************
        ' Display the whole listbox item as a tooltip for the listbox
        '******************************************************************************************
        ToolTip1.SetToolTip(c, c.Items(nIndex).ToString)

      End If
    End If

  End Sub


  ''' <summary>
  ''' Scans team records 1 to 56 in order and stops at the first team with a problem in any of its
  ''' fifteen platoons. A slot holding 0 is reported by its index, such as "4 on Long". A slot whose
  ''' player is not on the roster is reported by the text PlayerNotOnTeam returns; every invalid
  ''' slot in that team, backups included, is then zeroed and saved.
  ''' </summary>
  Private Sub btnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckAll.Click
    ProgressBar1.Maximum = 56
    Dim Y, i As Short
    Dim Error2 As String

    For X As Short = 1 To 56
      ProgressBar1.Value = X
      FileGet(TeamNum, Team, X)
      ' Records whose name starts with a space or a null character are treated as unused and
      ' skipped.
      If Asc(Mid(Team.TeamName, 1, 1)) <> 32 And Not Asc(Mid(Team.TeamName, 1, 1)) = 0 Then
        ' Y runs to 16, but only 1 to 15 have a case. Y reaches 16 only if every platoon passed,
        ' so Error2 is still empty and no error is raised.
        For Y = 1 To 16
          Select Case Y
            Case 1
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.OPackage1(i), Team.Players)
                ' The zero test comes after the call, which returns an empty string for 0, so an
                ' empty slot reports its index instead.
                If Team.OPackage1(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Pro Set"
                  ' Leaving at the first bad slot keeps i at that slot's index, which the prefix
                  ' test after the message relies on.
                  Exit For
                End If
              Next
            Case 2
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.OPackage2(i), Team.Players)
                If Team.OPackage2(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on 2-TE"
                  Exit For
                End If
              Next
            Case 3
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.OPackage3(i), Team.Players)
                If Team.OPackage3(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Long"
                  Exit For
                End If
              Next
            Case 4
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.OPackage4(i), Team.Players)
                If Team.OPackage4(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on 4 WR"
                  Exit For
                End If
              Next
            Case 5
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.OPackage5(i), Team.Players)
                If Team.OPackage5(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Ace"
                  Exit For
                End If
              Next
            Case 6
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.DPackage1(i), Team.Players)
                If Team.DPackage1(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on 3-4"
                  Exit For
                End If
              Next
            Case 7
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.DPackage2(i), Team.Players)
                If Team.DPackage2(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on 4-3"
                  Exit For
                End If
              Next
            Case 8
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.DPackage3(i), Team.Players)
                If Team.DPackage3(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Short Yardage Defense"
                  Exit For
                End If
              Next
            Case 9
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.DPackage4(i), Team.Players)
                If Team.DPackage4(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Nickel"
                  Exit For
                End If
              Next
            Case 10
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.DPackage5(i), Team.Players)
                If Team.DPackage5(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Dime"
                  Exit For
                End If
              Next
            Case 11
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.KORetPackage(i), Team.Players)
                If Team.KORetPackage(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Kick Return"
                  Exit For
                End If
              Next
            Case 12
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.PTRetPackage(i), Team.Players)
                If Team.PTRetPackage(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Punt Return"
                  Exit For
                End If
              Next
            Case 13
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.KOPackage(i), Team.Players)
                If Team.KOPackage(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Kickoff"
                  Exit For
                End If
              Next
            Case 14
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.PTPackage(i), Team.Players)
                If Team.PTPackage(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Punt"
                  Exit For
                End If
              Next
            Case 15
              For i = 0 To 10
                Error2 = PlayerNotOnTeam(Team.FieldGoal(i), Team.Players)
                If Team.FieldGoal(i) = 0 Then Error2 = i.ToString
                If Error2 <> "" Then
                  Error2 = Error2 & " on Field Goal"
                  Exit For
                End If
              Next
          End Select
          If Error2 <> "" Then Exit For
        Next Y
        ProgressBar1.Value = 0
        If Error2 <> "" Then
          MsgBox(Error2 & " will create errors unless repaired on " & Team.TeamName)
          ' Clearing is skipped when the message names an empty slot by its index; that ends
          ' the whole check here with nothing saved.
          If Error2.StartsWith(i.ToString & " on ") Then Exit For
          ' Only an off-roster player reaches here, for example a DPackage4 slot holding someone
          ' not in Team.Players, reported as first name, last name and NFL team followed by " on
          ' Nickel".
          MsgBox("Clearing out platoon positions containing an invalid player.")
          FileGet(TeamNum, Team, X)
          ' This pass also checks OBackups, DBackups and SBackups. It zeroes only slots that hold
          ' invalid players, so slots already at 0 stay empty and are not reported again.
          For i = 0 To 10
            If PlayerNotOnTeam(Team.OPackage1(i), Team.Players) <> "" Then
              Team.OPackage1(i) = 0
            End If
            If PlayerNotOnTeam(Team.OPackage2(i), Team.Players) <> "" Then
              Team.OPackage2(i) = 0
            End If
            If PlayerNotOnTeam(Team.OPackage3(i), Team.Players) <> "" Then
              Team.OPackage3(i) = 0
            End If
            If PlayerNotOnTeam(Team.OPackage4(i), Team.Players) <> "" Then
              Team.OPackage4(i) = 0
            End If
            If PlayerNotOnTeam(Team.OPackage5(i), Team.Players) <> "" Then
              Team.OPackage5(i) = 0
            End If

            If PlayerNotOnTeam(Team.DPackage1(i), Team.Players) <> "" Then
              Team.DPackage1(i) = 0
            End If
            If PlayerNotOnTeam(Team.DPackage2(i), Team.Players) <> "" Then
              Team.DPackage2(i) = 0
            End If
            If PlayerNotOnTeam(Team.DPackage3(i), Team.Players) <> "" Then
              Team.DPackage3(i) = 0
            End If
            If PlayerNotOnTeam(Team.DPackage4(i), Team.Players) <> "" Then
              Team.DPackage4(i) = 0
            End If
            If PlayerNotOnTeam(Team.DPackage5(i), Team.Players) <> "" Then
              Team.DPackage5(i) = 0
            End If

            If PlayerNotOnTeam(Team.KORetPackage(i), Team.Players) <> "" Then
              Team.KORetPackage(i) = 0
            End If
            If PlayerNotOnTeam(Team.PTRetPackage(i), Team.Players) <> "" Then
              Team.PTRetPackage(i) = 0
            End If
            If PlayerNotOnTeam(Team.KOPackage(i), Team.Players) <> "" Then
              Team.KOPackage(i) = 0
            End If
            If PlayerNotOnTeam(Team.PTPackage(i), Team.Players) <> "" Then
              Team.PTPackage(i) = 0
            End If
            If PlayerNotOnTeam(Team.FieldGoal(i), Team.Players) <> "" Then
              Team.FieldGoal(i) = 0
            End If

            If PlayerNotOnTeam(Team.OBackups(i), Team.Players) <> "" Then
              Team.OBackups(i) = 0
            End If
            If PlayerNotOnTeam(Team.DBackups(i), Team.Players) <> "" Then
              Team.DBackups(i) = 0
            End If
            If PlayerNotOnTeam(Team.SBackups(i), Team.Players) <> "" Then
              Team.SBackups(i) = 0
            End If
          Next
          FilePut(TeamNum, Team, X)

          ' Only the first team with a problem is handled per click; teams with higher record
          ' numbers are not checked.
          Exit For
        End If
      End If
    Next X
    ProgressBar1.Value = 0
    ' The scan leaves the last team it read: back to the current one.
    FileGet(TeamNum, Team, TeamCurrentRecord)
  End Sub

  ''' <summary>
  ''' Returns an empty string when p is 0 or matches any of C(1) to C(100); element 0 of C is never
  ''' compared. Otherwise it reads player p into the shared Player buffer and returns first name,
  ''' last name and NFLTeam, or p as text if the read throws.
  ''' </summary>
  Private Function PlayerNotOnTeam(ByVal p As Short, ByVal C As System.Array) As String
    ' * This function takes a roster number, P as input, and checks  to see if that
    ' * player is on the roster you pass with C.  If not, it returns back that
    ' * player's name, or if the player does not exist, then it just returns the 
    ' * player's number. This is used in checking to see if a position on your 
    ' * platoons has been filled by a player not on your roster.
    Dim X As Short
    ' 0 marks an empty slot, so it is never reported here; callers test for 0 themselves.
    If p = 0 Then Return ""
    For X = 1 To 100
      If p = C(X) Then Return ""
    Next X
    'If you made it all the way through the roster, and didn't find them, 
    'then check to verify the player exists by reading him and returning his name.
    Try
      ' This overwrites Player, so a caller holding a player record in that buffer loses it.
      FileGet(PlayerNum, Player, p)
      Return Player.FirstName.Trim & " " & Player.LastName.Trim & " " & Player.NFLTeam.Trim
    Catch ex As Exception
      Return p.ToString
    End Try
  End Function

#End Region

End Class
