' Automatically fills every offensive, defensive and special-teams platoon slot of the current
' team from its roster, after the user confirms. The team record is read and written with
' FileGet/FilePut on TeamNum at TeamCurrentRecord, and player records are read on PlayerNum by the
' id stored in Team.Players. Position slots come from BestPlayer(position, rank), and returners
' from a scan of letter and rating grades. Special-teams slots come from BestSpecial, which shares
' the x and z variables with this code. The order matters: platoons are cleared, position groups
' are filled, returners are chosen, Used flags are set, and then special teams, kicker and punter
' are placed.
Imports RalroRa.TeamBritero
Imports RalroRa.PlayerBritero2006

Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole autofill in one pass and saves the record after each group, so every group
    ''' sees the players already placed.
    ''' </summary>
    Private Sub btnAutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoFill.Click
        Dim Answer As Short
        Dim Temp2(0 To 10) As Short
        Dim Idx, Y As Short
        Dim LetterHold As String
        Dim KeepVal, ValHold As Short
        ' Holds the first kick or punt returner chosen so the second search skips that player. It
        ' is 0 outside those searches, so the test then adds nothing to x <> 0.
        Dim Zero As Short = 0
        Answer = MsgBox("Are you sure you want to autofill the platoons?  Using this option will clear out all previous entries.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "AutoFill")

        ' MsgBox returns 2 (MsgBoxResult.Cancel) when the user cancels, and nothing is changed.
        ' Any other answer goes on to clear and refill.
        If Answer = 2 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' The bar's maximum is 20, but the steps only set 1 to 6 and 13 to 16 before jumping to
        ' the maximum at the end.
        ProgressBar1.Maximum = 20

        ProgressBar1.Value = 1
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' Clears the existing platoons through the menu's own handler, as the warning message
        ' promised, before anything is rebuilt.
        mnuEmptyAllPlatoons.PerformClick()
        For Idx = 1 To 100
            Application.DoEvents()
            ' Used has one flag per roster index 1 to 100, parallel to Team.Players. Clearing it
            ' keeps flags from an earlier run from blocking picks.
            Used(Idx) = 0
        Next
        ' Re-reads the stored team record after the empty-all action, so the edits below start
        ' from the saved record and not from the copy read before it.
        FileGet(TeamNum, Team, TeamCurrentRecord)

        'fill in OL, TE 1st and 2nd teams
        For Idx = 1 To 8
            ' Offensive line slots 6 to 10 get T1, G1, C1, G2 and T2 in all five packages.
            ' OBackups 0 to 2 get the third T, the third G and the second C. The record is saved
            ' after each pass.
            Select Case Idx
                Case 1
                    Team.OPackage1(6) = BestPlayer("T", 1)
                    Team.OPackage2(6) = BestPlayer("T", 1)
                    Team.OPackage3(6) = BestPlayer("T", 1)
                    Team.OPackage4(6) = BestPlayer("T", 1)
                    Team.OPackage5(6) = BestPlayer("T", 1)
                Case 2
                    Team.OPackage1(7) = BestPlayer("G", 1)
                    Team.OPackage2(7) = BestPlayer("G", 1)
                    Team.OPackage3(7) = BestPlayer("G", 1)
                    Team.OPackage4(7) = BestPlayer("G", 1)
                    Team.OPackage5(7) = BestPlayer("G", 1)
                Case 3
                    Team.OPackage1(8) = BestPlayer("C", 1)
                    Team.OPackage2(8) = BestPlayer("C", 1)
                    Team.OPackage3(8) = BestPlayer("C", 1)
                    Team.OPackage4(8) = BestPlayer("C", 1)
                    Team.OPackage5(8) = BestPlayer("C", 1)
                Case 4
                    Team.OPackage1(9) = BestPlayer("G", 2)
                    Team.OPackage2(9) = BestPlayer("G", 2)
                    Team.OPackage3(9) = BestPlayer("G", 2)
                    Team.OPackage4(9) = BestPlayer("G", 2)
                    Team.OPackage5(9) = BestPlayer("G", 2)
                Case 5
                    Team.OPackage1(10) = BestPlayer("T", 2)
                    Team.OPackage2(10) = BestPlayer("T", 2)
                    Team.OPackage3(10) = BestPlayer("T", 2)
                    Team.OPackage4(10) = BestPlayer("T", 2)
                    Team.OPackage5(10) = BestPlayer("T", 2)
                Case 6
                    Team.OBackups(0) = BestPlayer("T", 3)
                Case 7
                    Team.OBackups(1) = BestPlayer("G", 3)
                Case 8
                    Team.OBackups(2) = BestPlayer("C", 2)

            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next

        'Fill in QBs
        ProgressBar1.Value = 2
        For Idx = 1 To 2
            Select Case Idx
                Case 1
                    ' Slot 0 holds QB1 in every offensive package, and QB2 goes to OBackups(3).
                    Team.OPackage1(0) = BestPlayer("QB", 1)
                    Team.OPackage2(0) = BestPlayer("QB", 1)
                    Team.OPackage3(0) = BestPlayer("QB", 1)
                    Team.OPackage4(0) = BestPlayer("QB", 1)
                    Team.OPackage5(0) = BestPlayer("QB", 1)
                Case 2
                    Team.OBackups(3) = BestPlayer("QB", 2)
            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next

        'Fill in RBs Starting
        ProgressBar1.Value = 3
        For Idx = 1 To 4
            Select Case Idx
                ' RB1 fills slot 5 in all packages. RB2 takes slot 4 only in packages 1 and 2,
                ' because the later groups use slot 4 for TE2 in package 5 and WR3 in packages 3
                ' and 4.
                Case 1
                    Team.OPackage1(5) = BestPlayer("RB", 1)
                    Team.OPackage2(5) = BestPlayer("RB", 1)
                    Team.OPackage3(5) = BestPlayer("RB", 1)
                    Team.OPackage4(5) = BestPlayer("RB", 1)
                    Team.OPackage5(5) = BestPlayer("RB", 1)
                Case 2
                    Team.OPackage1(4) = BestPlayer("RB", 2)
                    Team.OPackage2(4) = BestPlayer("RB", 2)
                    Team.OBackups(4) = BestPlayer("RB", 2)
                Case 3
                    Team.OBackups(5) = BestPlayer("RB", 3)
                Case 4
                    Team.OBackups(6) = BestPlayer("RB", 4)

            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next

        'Fill in TEs
        ProgressBar1.Value = 4
        For Idx = 1 To 2
            Select Case Idx
                ' TE1 takes slot 3 in every package except 4, whose slot 3 gets WR4. TE2 takes
                ' slot 1 in package 2, which has no WR1, and slot 4 in package 5.
                Case 1
                    Team.OPackage1(3) = BestPlayer("TE", 1)
                    Team.OPackage2(3) = BestPlayer("TE", 1)
                    Team.OPackage3(3) = BestPlayer("TE", 1)
                    Team.OPackage5(3) = BestPlayer("TE", 1)
                Case 2
                    Team.OPackage2(1) = BestPlayer("TE", 2)

                    Team.OPackage5(4) = BestPlayer("TE", 2)
                    Team.OBackups(10) = BestPlayer("TE", 2)

            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next

        'Fill in WRs
        ProgressBar1.Value = 5
        For Idx = 1 To 5
            Select Case Idx
                Case 1
                    ' WR1 takes slot 1 in packages 1, 3, 4 and 5, WR2 takes slot 2 in all five,
                    ' WR3 takes slot 4 in 3 and 4, and WR4 takes slot 3 in 4.
                    Team.OPackage1(1) = BestPlayer("WR", 1)
                    Team.OPackage3(1) = BestPlayer("WR", 1)

                    Team.OPackage4(1) = BestPlayer("WR", 1)
                    Team.OPackage5(1) = BestPlayer("WR", 1)
                Case 2
                    Team.OPackage1(2) = BestPlayer("WR", 2)
                    Team.OPackage2(2) = BestPlayer("WR", 2)
                    Team.OPackage3(2) = BestPlayer("WR", 2)
                    Team.OPackage4(2) = BestPlayer("WR", 2)
                    Team.OPackage5(2) = BestPlayer("WR", 2)
                    Team.OBackups(7) = BestPlayer("WR", 2)
                Case 3
                    Team.OPackage3(4) = BestPlayer("WR", 3)
                    Team.OPackage4(4) = BestPlayer("WR", 3)
                    Team.OBackups(8) = BestPlayer("WR", 3)
                Case 4
                    Team.OPackage4(3) = BestPlayer("WR", 4)
                    Team.OBackups(9) = BestPlayer("WR", 4)

            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next

        'Fill in DBs 
        ProgressBar1.Value = 6
        For Idx = 1 To 7
            Select Case Idx
                Case 1
                    ' Defensive slots 7 to 10 get CB1, CB2, S1 and S2 in all five defensive
                    ' packages.
                    Team.DPackage1(7) = BestPlayer("CB", 1)
                    Team.DPackage2(7) = BestPlayer("CB", 1)
                    Team.DPackage3(7) = BestPlayer("CB", 1)
                    Team.DPackage4(7) = BestPlayer("CB", 1)
                    Team.DPackage5(7) = BestPlayer("CB", 1)

                Case 2
                    Team.DPackage1(8) = BestPlayer("CB", 2)
                    Team.DPackage2(8) = BestPlayer("CB", 2)
                    Team.DPackage3(8) = BestPlayer("CB", 2)
                    Team.DPackage4(8) = BestPlayer("CB", 2)
                    Team.DPackage5(8) = BestPlayer("CB", 2)

                Case 3
                    Team.DPackage1(9) = BestPlayer("S", 1)
                    Team.DPackage2(9) = BestPlayer("S", 1)
                    Team.DPackage3(9) = BestPlayer("S", 1)
                    Team.DPackage4(9) = BestPlayer("S", 1)
                    Team.DPackage5(9) = BestPlayer("S", 1)

                Case 4
                    Team.DPackage1(10) = BestPlayer("S", 2)
                    Team.DPackage2(10) = BestPlayer("S", 2)
                    Team.DPackage3(10) = BestPlayer("S", 2)
                    Team.DPackage4(10) = BestPlayer("S", 2)
                    Team.DPackage5(10) = BestPlayer("S", 2)

                Case 5
                    ' CB3 becomes the first DB backup and also fills slot 5 of package 4 and slot
                    ' 4 of package 5.
                    Team.DBackups(6) = BestPlayer("CB", 3)
                    Team.DPackage4(5) = BestPlayer("CB", 3)
                    Team.DPackage5(4) = BestPlayer("CB", 3)

                Case 6
                    Team.DPackage5(6) = BestPlayer("S", 3)
                    ' DBackups(6) was set just above, so S3 normally lands in DBackups(7). S3
                    ' takes DBackups(6) only if the CB rank-3 lookup left that slot at 0.
                    If Team.DBackups(6) = 0 Then
                        Team.DBackups(6) = BestPlayer("S", 3)
                    Else
                        Team.DBackups(7) = BestPlayer("S", 3)
                    End If
                Case 7
                    Team.DBackups(8) = BestPlayer("CB", 4)
            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next

        'Fill in the Ds 
        For Idx = 1 To 6
            Select Case Idx
                Case 1
                    Team.DPackage1(0) = BestPlayer("DE", 1)
                    Team.DPackage1(1) = BestPlayer("DT", 1)
                    Team.DPackage1(2) = BestPlayer("DE", 2)

                Case 2
                    Team.DPackage2(0) = BestPlayer("DE", 1)
                    Team.DPackage2(1) = BestPlayer("DT", 1)
                    Team.DPackage2(3) = BestPlayer("DT", 2)
                    Team.DPackage2(2) = BestPlayer("DE", 2)
                Case 3
                    Team.DPackage3(0) = BestPlayer("DE", 1)
                    Team.DPackage3(1) = BestPlayer("DT", 1)
                    Team.DPackage3(3) = BestPlayer("DT", 2)

                    Team.DPackage3(4) = BestPlayer("DT", 3)
                    Team.DPackage3(2) = BestPlayer("DE", 2)
                Case 4
                    Team.DPackage4(0) = BestPlayer("DE", 1)
                    Team.DPackage4(1) = BestPlayer("DT", 1)
                    Team.DPackage4(3) = BestPlayer("DT", 2)
                    Team.DPackage4(2) = BestPlayer("DE", 2)
                Case 5
                    Team.DPackage5(0) = BestPlayer("DE", 1)
                    Team.DPackage5(1) = BestPlayer("DT", 1)
                    Team.DPackage5(3) = BestPlayer("DT", 2)
                    Team.DPackage5(2) = BestPlayer("DE", 2)
                Case 6
                    Team.DBackups(0) = BestPlayer("DE", 3)
                    Team.DBackups(1) = BestPlayer("DT", 3)
                    Team.DBackups(2) = BestPlayer("DE", 4)
            End Select
        Next
        FilePut(TeamNum, Team, TeamCurrentRecord)

        'Fill in LBs

        ProgressBar1.Value = 13
        For Idx = 1 To 6
            Select Case Idx
                Case 1
                    ' LB1 takes the first slot after the linemen: 3 in package 1, 4 in packages 2
                    ' and 4, and 5 in packages 3 and 5. In the end package 1 has LBs in slots 3 to
                    ' 6, package 2 in 4 to 6, packages 3 and 4 two LBs each, and package 5 one.
                    Team.DPackage1(3) = BestPlayer("LB", 1)
                    Team.DPackage2(4) = BestPlayer("LB", 1)
                    Team.DPackage3(5) = BestPlayer("LB", 1)
                    Team.DPackage4(4) = BestPlayer("LB", 1)
                    Team.DPackage5(5) = BestPlayer("LB", 1)
                Case 2
                    Team.DPackage1(6) = BestPlayer("LB", 2)
                    Team.DPackage2(6) = BestPlayer("LB", 2)
                    Team.DPackage3(6) = BestPlayer("LB", 2)
                    Team.DPackage4(6) = BestPlayer("LB", 2)
                Case 3
                    Team.DPackage1(4) = BestPlayer("LB", 3)
                    Team.DPackage2(5) = BestPlayer("LB", 3)

                Case 4
                    Team.DPackage1(5) = BestPlayer("LB", 4)
                    Team.DBackups(3) = BestPlayer("LB", 4)
                Case 5
                    Team.DBackups(4) = BestPlayer("LB", 5)
                Case 6
                    Team.DBackups(5) = BestPlayer("LB", 6)
            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next

        'Fill in Kick Returners
        ProgressBar1.Value = 14
        ' Passes 1 and 2 choose the two kick returners by KRLetter and KRRating. Passes 3 and 4
        ' choose the two punt returners by PRLetter and PRRating.
        For Idx = 1 To 4
            FileGet(TeamNum, Team, TeamCurrentRecord)
            ' A candidate wins if its letter sorts before the current best, or if the letter is
            ' equal and its Val rating is higher. For example, "A"/5 beats the starting "S"/7,
            ' then "A"/9 beats it on rating, and "B"/10 loses. If no one qualifies, Y stays 0 and
            ' the slot receives Team.Players(0).
            LetterHold = "S"
            ValHold = 7
            Y = 0
            For KeepVal = 1 To 100
                x = Team.Players(KeepVal)
                ' During passes 2 and 4, Zero holds the first pick, so that player is excluded
                ' from the second choice.
                If x <> 0 And x <> Zero Then
                    FileGet(PlayerNum, Player, x)
                    ' Only players whose primary position is CB, RB, WR, DB or S can be chosen as
                    ' returners.
                    If PlayerBritero2006.Player.Position1.Trim = "CB" Or PlayerBritero2006.Player.Position1.Trim = "RB" Or PlayerBritero2006.Player.Position1.Trim = "WR" Or PlayerBritero2006.Player.Position1.Trim = "DB" Or PlayerBritero2006.Player.Position1.Trim = "S" Then
                        Select Case Idx
                            Case 1, 2
                                If PlayerBritero2006.Player.KRLetter < LetterHold Then
                                    LetterHold = PlayerBritero2006.Player.KRLetter
                                    ValHold = PlayerBritero2006.Player.KRRating
                                    Y = KeepVal
                                ElseIf (PlayerBritero2006.Player.KRLetter = LetterHold And Val(PlayerBritero2006.Player.KRRating) > ValHold) Then
                                    LetterHold = PlayerBritero2006.Player.KRLetter
                                    ValHold = PlayerBritero2006.Player.KRRating
                                    Y = KeepVal
                                End If
                            Case 3, 4
                                If PlayerBritero2006.Player.PRLetter < LetterHold Then
                                    LetterHold = PlayerBritero2006.Player.PRLetter
                                    ValHold = PlayerBritero2006.Player.PRRating
                                    Y = KeepVal
                                ElseIf (PlayerBritero2006.Player.PRLetter = LetterHold And Val(PlayerBritero2006.Player.PRRating) > ValHold) Then
                                    LetterHold = PlayerBritero2006.Player.PRLetter
                                    ValHold = PlayerBritero2006.Player.PRRating
                                    Y = KeepVal
                                End If
                        End Select
                    End If
                End If
            Next
            ' Returners go to slots 9 and 10 of the return packages. Zero is set after the first
            ' pick and reset to 0 after the second.
            Select Case Idx
                Case 1
                    Zero = Team.Players(Y)
                    Team.KORetPackage(9) = Team.Players(Y)
                Case 2
                    Zero = 0
                    Team.KORetPackage(10) = Team.Players(Y)
                Case 3
                    Zero = Team.Players(Y)
                    Team.PTRetPackage(9) = Team.Players(Y)
                Case 4
                    Zero = 0
                    Team.PTRetPackage(10) = Team.Players(Y)
            End Select
            FilePut(TeamNum, Team, TeamCurrentRecord)

        Next

        ProgressBar1.Value = 15
        ' Flags roster entries that are package-1 linemen or QB, package-2 defensive linemen, or
        ' returners. The kicker and punter scans below require Used = 0, so they skip these
        ' players.
        For Idx = 1 To 100
            If Team.Players(Idx) = Team.OPackage1(6) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.OPackage1(7) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.OPackage1(8) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.OPackage1(9) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.OPackage1(10) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.OPackage1(0) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.DPackage2(0) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.DPackage2(1) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.DPackage2(2) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.DPackage2(3) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.KORetPackage(9) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.KORetPackage(10) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.PTRetPackage(9) Then Used(Idx) = 1
            If Team.Players(Idx) = Team.PTRetPackage(10) Then Used(Idx) = 1
        Next
        ' Fills from slot 9 down to 0. Slot 9 gets only kickoff and punt coverage, while slots 0
        ' to 8 also fill the field-goal unit and the return slots below the returners already
        ' placed. Slot 10 is left for the kicker and punter.
        For Idx = 9 To 0 Step -1
            FileGet(TeamNum, Team, TeamCurrentRecord)
            ' BestSpecial takes no arguments. z is set to 1 before the call, and the player stored
            ' is whatever x holds after it returns.
            z = 1
            BestSpecial()
            Team.KOPackage(Idx) = x
            Team.PTPackage(Idx) = x
            If Idx < 9 Then
                Team.FieldGoal(Idx) = x
                Team.PTRetPackage(Idx) = x
                Team.KORetPackage(Idx) = x
            End If
            FilePut(TeamNum, Team, TeamCurrentRecord)
        Next
        ProgressBar1.Value = 16
        ' fix K and P, make primary FieldGoal 
        For KeepVal = 1 To 100
            x = Team.Players(KeepVal)
            If x <> 0 Then
                FileGet(PlayerNum, Player, x)
                ' The first unused K becomes the kickoff and field-goal kicker in slot 10. Later
                ' kickers are skipped because KOPackage(10) is then non-zero.
                If PlayerBritero2006.Player.Position1.Trim = "K" And Team.KOPackage(10) = 0 And Used(KeepVal) = 0 Then
                    Team.KOPackage(10) = x
                    Team.FieldGoal(10) = x
                End If
                If PlayerBritero2006.Player.Position1.Trim = "P" And Team.PTPackage(10) = 0 And Used(KeepVal) = 0 Then
                    Team.PTPackage(10) = x
                    ' A punter whose CardLink is "Y" still punts but is not put in field-goal slot
                    ' 9.
                    If PlayerBritero2006.Player.CardLink <> "Y" Then
                        Team.FieldGoal(9) = x
                    End If
                End If
            End If
        Next

        For KeepVal = 1 To 100
            x = Team.Players(KeepVal)
            If x <> 0 Then
                FileGet(PlayerNum, Player, x)
                ' If no punter filled FieldGoal(9), the first unused QB whose CardLink is not "Y"
                ' takes it, and Exit For stops the scan there.
                If PlayerBritero2006.Player.Position1.Trim = "QB" And Team.FieldGoal(9) = 0 And Used(KeepVal) = 0 Then
                    If PlayerBritero2006.Player.CardLink <> "Y" Then
                        Team.FieldGoal(9) = x
                        Exit For
                    End If
                End If
            End If
        Next

        ProgressBar1.Value = ProgressBar1.Maximum
        ' Saves the kicker, punter and field-goal changes, which were made after the last save in
        ' the special-teams loop.
        FilePut(TeamNum, Team, TeamCurrentRecord)
        Me.Cursor = Cursors.Default

        ' Resets the bar to empty once the work is done.
        ProgressBar1.Value = 0

    End Sub

End Class
