' Ranks a team's roster to fill platoon and special-teams slots, and handles form events that edit
' and reload the current team record. Each ranking routine walks the 100 roster slots in
' Team.Players and loads every occupied one with FileGet into the shared Player variable. It
' scores the eligible players, then sorts the scores and player numbers together in descending
' order with a gap-halving insertion sort and returns the requested rank. The offense and defense
' variants skip players already in the starting package, and BestSpecial flags its pick in Used so
' later calls pass over him. The combo box handlers re-read the team record before changing one
' field and writing it back.
Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the player number ranked x-th (1 is best) among players at pos who are not in
    ''' Team.OPackage1; "OL" accepts T, G and C. Candidates are packed from index 1 upward, index 0
    ''' is unused, and slots past the last candidate keep rating 0 and pick 0.
    ''' </summary>
    Public Function BestOffenseSub(ByVal pos, ByVal x) As Short


        Dim R(100) As Single
        Dim Picks(100) As Short
        Dim P As Short
        Dim i As Short
        Dim u As Short
        Dim Counter As Short

        Dim TempPlayer As PlayerBritero2006.PlayerInfo2
        Dim TempSng As Single
        Dim TempNum As Short
        Dim Lmt As Short

        For X2 As Short = 1 To 100

            If pos = "OL" Then

                If Team.Players(X2) <> 0 Then

                    FileGet(PlayerNum, Player, Team.Players(X2))
                    If Player.Position1.Trim = "T" Or Player.Position1.Trim = "G" Or Player.Position1.Trim = "C" Then

                        For I = 0 To 10
                            If Team.OPackage1(I) = Team.Players(X2) Then Exit For
                        Next
                        If I = 11 Then
                            p = p + 1
                            ' Five component ratings plus a third of GeneralStats(1) and (2) and a
                            ' hundredth of PFFStats(1); e.g. ratings of 10 each, stats 60 and 30,
                            ' and PFF 50 give 50 + 20 + 10 + 0.5 = 80.5.
                            R(p) = Player.RatingA(0) + Player.RatingB(0) + Player.RatingC(0) + Player.RatingD(0) + Player.RatingE(0) + Player.GeneralStats(1) / 3 + Player.GeneralStats(2) / 3 + Player.PFFStats(1) / 100
                            Picks(p) = Team.Players(X2)
                        End If
                    End If
                End If
            Else

                If Team.Players(X2) <> 0 Then
                    FileGet(PlayerNum, Player, Team.Players(X2))
                    If Player.Position1.Trim = pos Then


                        For I = 0 To 10
                            If Team.OPackage1(I) = Team.Players(X2) Then Exit For

                        Next
                        If I = 11 Then
                            p = p + 1
                            R(p) = Player.RatingA(0) + Player.RatingB(0) + Player.RatingC(0) + Player.RatingD(0) + Player.RatingE(0) + Player.GeneralStats(1) / 3 + Player.GeneralStats(2) / 3 + Player.PFFStats(1) / 100
                            Picks(p) = Team.Players(X2)
                        End If

                    End If
                End If
            End If
        Next X2


        ' All 100 slots are sorted, not just the p filled ones, with gaps 50, 25, 12, 6, 3, 1;
        ' each pass shifts lower scores up by u so higher scores end at small indices, with Picks
        ' moved in step with R.
        Lmt = 100
        u = Lmt \ 2

        p = 0
        Do While u >= 1
            For counter = u + 1 To Lmt
                TempSng = R(counter)
                TempNum = Picks(counter)
                For i = counter - u To 1 Step -u


                    ' The shift stops as soon as the earlier slot is not lower, so an equal
                    ' earlier score stays ahead.
                    If TempSng <= R(i) Then Exit For
                    R(i + u) = R(i)
                    Picks(i + u) = Picks(i)
                Next i
                ' When the inner loop runs out, i has stepped one gap below 1, so i + u is the
                ' first slot of that chain; e.g. counter 51 and u 50: i tries 1, R(1) moves to
                ' R(51) if lower, i ends at -49 and TempSng lands in R(1).
                R(i + u) = TempSng
                Picks(i + u) = TempNum
            Next counter
            u = u \ 2
        Loop

        ' x indexes the sorted list directly, so it must lie within 0 to 100.
        Return Picks(x)


    End Function

    ''' <summary>
    ''' Ranks a defensive group: DL takes DT and DE, LB takes LB, DB takes CB and S; scoring and
    ''' sorting match BestOffenseSub, but the package checked for existing starters depends on
    ''' Team.InitialDefense.
    ''' </summary>
    Public Function BestDefenseSub(ByVal pos, ByVal x) As Short

        'Find best player of a given position


        Dim R(100) As Single
        Dim Picks(100) As Short
        Dim P As Short
        Dim i As Short
        Dim u As Short
        Dim Temp As String = ""
        Dim Temp2 As String = ""
        Dim Counter As Short
        Dim LB As Short
        Dim DL As Short
        Dim DB As Short
        Dim TempPlayer As PlayerBritero2006.PlayerInfo2
        Dim TempSng As Single
        Dim TempNum As Short

        Dim Lmt As Short

        Select Case pos
            Case "DL"
                Temp = "DT"
                Temp2 = "DE"
            Case "LB"
                Temp = "LB"
                Temp2 = "LB"
            Case "DB"
                Temp = "CB"
                Temp2 = "S"

        End Select

        For X5 As Short = 1 To 100
            If Team.Players(X5) <> 0 Then
                FileGet(PlayerNum, Player, Team.Players(X5))
                If Player.Position1.Trim = Temp Or Player.Position1.Trim = Temp2 Then

                    ' InitialDefense 0 checks DPackage1 and any other value checks DPackage2,
                    ' which ties this ranking to the defense chosen in cboDefense.
                    If Team.InitialDefense = 0 Then

                        For I = 0 To 10
                            If Team.DPackage1(I) = Team.Players(X5) Then Exit For

                        Next
                    Else
                        For I = 0 To 10

                            If Team.DPackage2(I) = Team.Players(X5) Then Exit For
                        Next
                    End If
                    If I = 11 Then

                        P = P + 1

                        R(P) = Player.RatingA(0) + Player.RatingB(0) + Player.RatingC(0) + Player.RatingD(0) + Player.RatingE(0) + _
                        Player.GeneralStats(1) / 3 + Player.GeneralStats(2) / 3 + Player.PFFStats(1) / 100

                        Picks(P) = Team.Players(X5)


                    End If
                End If
            End If
        Next X5

        Lmt = 100
        u = Lmt \ 2


        p = 0
        Do While u >= 1
            For counter = u + 1 To Lmt
                TempSng = R(counter)
                TempNum = Picks(counter)
                For i = counter - u To 1 Step -u


                    If TempSng <= R(i) Then Exit For
                    R(i + u) = R(i)
                    Picks(i + u) = Picks(i)
                Next i
                R(i + u) = TempSng
                Picks(i + u) = TempNum
            Next counter
            u = u \ 2
        Loop

        Return Picks(x)


    End Function


    ''' <summary>
    ''' Returns the z-th best player for w from the five component ratings only, without the stat
    ''' terms. w is also mapped to a group label (C or OL to OL, DT or DE to DL, S to DB), so a
    ''' player matches either his exact position or that label.
    ''' </summary>
    Public Function BestPlayer(ByVal w, ByVal z) As Short


        Dim X As Short
        Dim Rating(100) As Integer
        Dim Picks(100) As Integer
        Dim P As Integer

        Dim C As Short
        Dim LB As Short
        Dim DL As Short
        Dim DB As Short

        Dim Temp2 As String
        Dim counter As Short
        Dim i As Short

        'Using a sorting algorithim, the highest rating is put at first position in the array


        Select Case w
            Case "C", "OL" 'Combines C & OL
                Temp2 = "OL"
            Case "DT", "DE"
                Temp2 = "DL"
            Case "S"
                Temp2 = "DB"
            Case Else
                Temp2 = w
        End Select

        ' Scores are stored at the slot's own index X rather than a packed count, so empty and
        ' non-matching slots keep 0 in Rating and Picks.
        For X = 1 To 100
            If Team.Players(X) <> 0 Then

                FileGet(PlayerNum, Player, Team.Players(X))
                If Trim(Player.Position1) = w Or RTrim(Player.Position1) = Temp2 Then

                    ' Integer sum; e.g. ratings 12, 15, 9, 20 and 14 give 70.
                    Rating(X) = Val(Player.RatingA(0)) + Val(Player.RatingB(0)) + Val(Player.RatingC(0)) + Val(Player.RatingD(0)) + Val(Player.RatingE(0))
                    Picks(X) = Team.Players(X)

                End If

            End If
        Next

        Dim Lmt As Integer

        Lmt = 100
        Dim u As Integer
        u = Lmt \ 2


        Do While u >= 1
            For counter = u + 1 To Lmt
                Dim TempNum As Integer
                Dim TempSng As Integer
                TempSng = Rating(counter)
                TempNum = Picks(counter)

                For i = counter - u To 1 Step -u

                    If TempSng <= Rating(i) Then Exit For

                    Rating(i + u) = Rating(i)
                    Picks(i + u) = Picks(i)
                Next i


                Rating(i + u) = TempSng
                Picks(i + u) = TempNum

            Next counter

            u = u \ 2

        Loop

        BestPlayer = Picks(z)
        p = Picks(z)
        P = Picks(z)

    End Function


    ''' <summary>
    ''' Picks the z-th best special-teams player by kick and punt coverage and return ratings,
    ''' scoring QBs, kickers, punters and already-used slots as 0. The pick is left in x and his
    ''' slot flagged in Used, so repeated calls walk down the list without repeating a player; Used
    ''' is not cleared here.
    ''' </summary>
    Public Sub BestSpecial()

        Dim X1 As Short
        Dim Rating(100) As Integer
        Dim Picks(100) As Integer
        Dim P As Integer
        Dim counter As Short
        Dim i As Short

        ' Reloads the current team record so Team.Players matches the file before scoring.
        FileGet(TeamNum, Team, TeamCurrentRecord)



        'Using a sorting algorithim, the highest rating is put at first position in the array

        For X1 = 1 To 100
            If Team.Players(X1) <> 0 Then

                FileGet(PlayerNum, Player, Team.Players(X1))
                Rating(X1) = Val(Player.KCRating) + Val(Player.PCRating) + Val(Player.KRRating) + Val(Player.PRRating)
                If Player.Position1.Trim = "QB" Or Player.Position1.Trim = "K" Or Player.Position1.Trim = "P" Then
                    Rating(X1) = 0

                End If

                ' Used is indexed by roster slot, like X1, not by player number.
                If Used(X1) = 1 Then Rating(X1) = 0


                Picks(X1) = Team.Players(X1)
            End If
        Next

        Dim Lmt As Integer

        Lmt = 100
        Dim u As Integer
        u = Lmt \ 2


        Do While u >= 1
            For counter = u + 1 To Lmt
                Dim TempNum As Integer
                Dim TempSng As Integer
                TempSng = Rating(counter)
                TempNum = Picks(counter)

                For i = counter - u To 1 Step -u

                    If TempSng <= Rating(i) Then Exit For

                    Rating(i + u) = Rating(i)
                    Picks(i + u) = Picks(i)
                Next i


                Rating(i + u) = TempSng
                Picks(i + u) = TempNum

            Next counter

            u = u \ 2

        Loop


        ' x and z are not locals: z is read as the rank and x receives the pick for the caller.
        x = Picks(z)

        ' Maps the picked player number back to his roster slot so the flag lands in the same
        ' index that the Used test checks.
        For X2 As Short = 1 To 100

            If Team.Players(X2) = x Then
                Used(X2) = 1
                Exit For
            End If

        Next

    End Sub

    Private Sub btnFireCoach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFireCoach.Click
        ' ShowDialog is modal, so ShowTeam redraws only after the coach form closes and picks up
        ' its changes.
        Dim frmCoach As New frmCoach
        frmCoach.ShowDialog()
        ShowTeam(TeamCurrentRecord)

    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        ' PosType is set first so the redraw that follows runs with the new value.
        PosType = 99
        ShowTeam(TeamCurrentRecord)


    End Sub

    Private Sub cboOffense_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOffense.SelectedIndexChanged

        ' The record is re-read because FilePut writes the whole Team structure back; editing a
        ' stale copy would overwrite other changes saved in the file.
        FileGet(TeamNum, Team, TeamCurrentRecord)


        ' Indices 3 and 4 map to 5 and 4, not to their own numbers; an index outside 0 to 4 leaves
        ' InitialOffense as read.
        Select Case cboOffense.SelectedIndex
            Case 0
                Team.InitialOffense = 0

            Case 2
                Team.InitialOffense = 2
            Case 3
                Team.InitialOffense = 5
            Case 4
                Team.InitialOffense = 4
            Case 1
                Team.InitialOffense = 1
        End Select

        FilePut(TeamNum, Team, TeamCurrentRecord)


    End Sub

    Private Sub cboDefense_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefense.SelectedIndexChanged

        FileGet(TeamNum, Team, TeamCurrentRecord)


        ' The raw index is stored, so 0 makes BestDefenseSub check DPackage1 and any other value
        ' DPackage2; with nothing selected SelectedIndex is -1.
        Team.InitialDefense = cboDefense.SelectedIndex

        FilePut(TeamNum, Team, TeamCurrentRecord)


    End Sub

    Private Sub mnuImportAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportAll.Click
        OpenFileDialog1.Filter = "XML Platoon Files|*.XPL"
        Dim Result As DialogResult = OpenFileDialog1.ShowDialog()

        If Result = DialogResult.OK Then
            ' The chosen path is stored in IEPlatoonFile before ImportAll runs with the text box
            ' and progress bar, then the roster is redrawn; the wait cursor covers both steps.
            IEPlatoonFile = OpenFileDialog1.FileName
            Me.Cursor = Cursors.WaitCursor
            TheStuff.ImportAll(tbTxt, ProgressBar1)
            ShowTeam(TeamCurrentRecord)
            Me.Cursor = Cursors.Default
        Else
            Exit Sub
        End If

    End Sub


End Class
