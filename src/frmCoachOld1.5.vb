' Edits the offensive settings of coach records kept in random-access files: favorite and
' not-favorite plays, runner and receiver assignments with their frequencies, moving between coach
' records, and hiring or firing the coach for the current team. Every handler that moves to
' another record first calls SaveCoach, then changes CoachCurrentRecord, then calls ShowCoach, so
' edits in the shared Coach structure are written before it is reloaded. A play is identified by
' one number, its index in the formation plus 50 times the formation index held in OFormation.
' That number is both the record read from the play file and the value stored in the 21-slot
' favorite lists. Frequency spinners feed the shared Runner and Receiver arrays, and the tracker
' methods keep each group's total at or below 100.
Partial Public Class frmCoachOld1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both checked lists for the formation in OFormation: one line per play, checked when
    ''' the current coach record lists that play's number as a favorite or as a not-favorite.
    ''' </summary>
    Public Sub ShowFavorites()
        Dim i As Int16
        Dim f As Int16
        Dim FormationName As String

        chkListFav.Items.Clear()
        chkListNotFav.Items.Clear()

        ' Each formation owns a block of 50 play numbers. For example, with OFormation = 2, item 7
        ' is play 107, which is both the record read here and the value compared with the coach's
        ' lists.
        For i = 1 To 50
            FileGet(PlayNum, Pla, i + 50 * OFormation)
            chkListFav.Items.Add(Str(i) & " " & _
             FormationName & " " & Trim(Pla.Description))
            chkListNotFav.Items.Add(Str(i) & " " & _
             FormationName & " " & Trim(Pla.Description))
            ' SetItemChecked raises ItemCheck; those handlers return at once while no item is
            ' selected, which is the case right after Items.Clear.
            chkListFav.SetItemChecked(i - 1, False)
            chkListNotFav.SetItemChecked(i - 1, False)

            ' The coach record is read again from the file on every pass, so any unsaved change
            ' held in Coach is replaced; callers save first when Coach has been edited.
            FileGet(CoachNum, Coach, CoachCurrentRecord)
            For f = 0 To 20
                If Coach.Favorite(f) = i + 50 * OFormation Then
                    chkListFav.SetItemChecked(i - 1, True)
                    Exit For
                End If
            Next f
            ' f reaches 21 only when the favorite search finished without a match, so a play shown
            ' as a favorite is never also shown checked in the not-favorite list.
            If f = 21 Then
                For f = 0 To 20
                    If Coach.NotFavorite(f) = i + 50 * OFormation Then
                        chkListNotFav.SetItemChecked(i - 1, True)
                        Exit For
                    End If
                Next f
            End If
        Next i

        Dim Total As Int16
        Dim TNonFav As Int16

        Total = 0
        TNonFav = 0
        ' A slot holding 0 is empty, so the totals count the filled slots out of 21 in each list.
        For f = 0 To 20

            If Coach.Favorite(f) <> 0 Then Total = Total + 1
            If Coach.NotFavorite(f) <> 0 Then TNonFav = TNonFav + 1
        Next f
        lblTotalFav.Text = "Total: " & Str(Total)
        lblTotalNonFav.Text = "Total: " & Str(TNonFav)
        ' The two spinners are loaded from the record just read, after the lists, so they match
        ' the same coach.
        numFavorite.Value = Coach.CallFavorite
        numNotFavorite.Value = Coach.CallNotFavorite



    End Sub


    ''' <summary>
    ''' lblRunFreq1_Click is also bound to this same double-click, so that handler clears Runner1
    ''' and saves the record as well.
    ''' </summary>
    Private Sub lblRunFreq1_DoubleClick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles lblRunFreq1.DoubleClick

        ' A blank label marks runner slot 1 as free for cboPlayerRunFreq to fill.
        lblRunFreq1.Text = ""
        Coach.RunFreq1 = 0
        numRunFreq1.Value = 0
        Runner(1) = 0


    End Sub

    Private Sub numRunFreq1_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRunFreq1.ValueChanged

        ' Runner(1) mirrors the spinner so RunTracker can total all four runner frequencies.
        Runner(1) = numRunFreq1.Value
        Call RunTracker(numRunFreq1)

    End Sub

    Private Sub numRunFreq2_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRunFreq2.ValueChanged

        Runner(2) = numRunFreq2.Value
        Call RunTracker(numRunFreq2)


    End Sub

    Private Sub numRunFreq3_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRunFreq3.ValueChanged

        Runner(3) = numRunFreq3.Value
        Call RunTracker(numRunFreq3)

    End Sub

    Private Sub numRunFreq4_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRunFreq4.ValueChanged
        Runner(4) = numRunFreq4.Value
        Call RunTracker(numRunFreq4)
    End Sub

    ''' <summary>
    ''' Keeps the four runner frequencies at or below 100 in total. For example, with 40, 30 and 20
    ''' set and the fourth raised to 15, the total is 105. The spinner that was just changed is
    ''' lowered by one.
    ''' </summary>
    Public Sub RunTracker(ByVal y As NumericUpDown)
        Dim t As Int16


        t = Runner(1) + Runner(2) + Runner(3) + Runner(4)
        If t > 100 Then
            ' Lowering the value raises that spinner's ValueChanged again, which updates Runner
            ' and calls here once more, so it steps down one at a time (15, 14 … 10) until the
            ' total is 100.
            y.Value = y.Value - 1
        End If

    End Sub

    Private Sub numRecFreq1_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq1.ValueChanged

        ' Receiver(1) mirrors the spinner so RecTracker can total all eight receiver frequencies.
        Receiver(1) = numRecFreq1.Value
        Call RecTracker(numRecFreq1)


    End Sub

    Private Sub numRecFreq2_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq2.ValueChanged
        Receiver(2) = numRecFreq2.Value

        Call RecTracker(numRecFreq2)
    End Sub

    Private Sub numRecFreq3_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq3.ValueChanged
        Receiver(3) = numRecFreq3.Value
        Call RecTracker(numRecFreq3)
    End Sub

    Private Sub numRecFreq4_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq4.ValueChanged
        Receiver(4) = numRecFreq4.Value
        Call RecTracker(numRecFreq4)
    End Sub

    Private Sub numRecFreq5_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq5.ValueChanged
        Receiver(5) = numRecFreq5.Value
        Call RecTracker(numRecFreq5)
    End Sub

    Private Sub numRecFreq6_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq6.ValueChanged
        Receiver(6) = numRecFreq6.Value
        Call RecTracker(numRecFreq6)
    End Sub

    Private Sub numRecFreq7_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq7.ValueChanged
        Receiver(7) = numRecFreq7.Value
        Call RecTracker(numRecFreq7)
    End Sub

    Private Sub numRecFreq8_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles numRecFreq8.ValueChanged
        Receiver(8) = numRecFreq8.Value
        Call RecTracker(numRecFreq8)
    End Sub

    ''' <summary>
    ''' Does the same as RunTracker for the eight receiver spinners: it steps the spinner just
    ''' changed down one at a time until the eight frequencies add up to 100 or less.
    ''' </summary>
    Public Sub RecTracker(ByVal y As NumericUpDown)
        Dim t As Int16


        t = Receiver(1) + Receiver(2) + Receiver(3) + Receiver(4) + _
         Receiver(5) + Receiver(6) + Receiver(7) + Receiver(8)
        If t > 100 Then
            y.Value = y.Value - 1
        End If
    End Sub

    Private Sub numLongYardageTied_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles numLongYardageTied.ValueChanged
        Call LongYardageTracker(numLongYardageTied)
    End Sub

    Private Sub numLongYardagebehind_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles numLongYardageBehind.ValueChanged
        Call LongYardageTracker(numLongYardageBehind)
    End Sub

    Private Sub numLongYardageahead_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles numLongYardageAhead.ValueChanged
        Call LongYardageTracker(numLongYardageAhead)
    End Sub

    Public Sub LongYardageTracker(ByVal t As NumericUpDown)

    End Sub

    Private Sub numShortYardageTied_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles numShortYardageTied.ValueChanged
        Call ShortYardageTracker(numShortYardageTied)
    End Sub

    Private Sub numShortYardagebehind_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles numShortYardageBehind.ValueChanged
        Call ShortYardageTracker(numShortYardageBehind)
    End Sub

    Private Sub numShortYardageahead_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles numShortYardageAhead.ValueChanged
        Call ShortYardageTracker(numShortYardageAhead)
    End Sub

    Public Sub ShortYardageTracker(ByVal t As NumericUpDown)

    End Sub

    Private Sub cboFavFormations_SelectedIndexChanged(ByVal sender As System.Object, _
   ByVal e As System.EventArgs) Handles cboFavFormations.SelectedIndexChanged
        ' The combo index is the formation number used in the play-number formula.
        OFormation = cboFavFormations.SelectedIndex
        ' The two formation combos are kept on the same index. Setting the other combo raises its
        ' handler only when the index really changes, and that handler's assignment back to this
        ' combo changes nothing, so the exchange stops there.
        cboNotFavFormations.SelectedIndex = cboFavFormations.SelectedIndex
        Call ShowFavorites()
    End Sub

    Private Sub cboNotFavFormations_SelectedIndexChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cboNotFavFormations.SelectedIndexChanged
        OFormation = cboNotFavFormations.SelectedIndex
        cboFavFormations.SelectedIndex = cboNotFavFormations.SelectedIndex
        Call ShowFavorites()
    End Sub

    ''' <summary>
    ''' Puts the player picked in the combo into the first free runner slot, then saves and
    ''' redisplays the coach.
    ''' </summary>
    Private Sub cboPlayerRunFreq_SelectedIndexChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles cboPlayerRunFreq.SelectedIndexChanged
        Dim i As Int16
        Dim n As Int16

        ' Roster slots 1 to 100 are scanned in order; a 0 entry is an empty slot and is skipped.
        For i = 1 To 100
            If TeamBritero.Team.Players(i) <> 0 Then
                FileGet(PlayerNum, Player, Team.Players(i))

                ' Only RB, QB and WR players are counted, so the combo's items must list exactly
                ' these players in this roster order for the index to match.
                If Trim(Player.Position1) = "RB" Or _
                 Trim(Player.Position1) = "QB" Or _
                 Trim(Player.Position1) = "WR" Then
                    n += 1

                    ' The combo index is zero-based while n counts from 1. For example, index 2
                    ' selects the third eligible player found.
                    If n = cboPlayerRunFreq.SelectedIndex + 1 Then
                        ' A blank label means that runner slot is free; slots are filled from 1
                        ' upward.
                        If Trim(lblRunFreq1.Text) = "" Then
                            Coach.Runner1 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRunFreq2.Text) = "" Then
                            Coach.Runner2 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRunFreq3.Text) = "" Then
                            Coach.Runner3 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRunFreq4.Text) = "" Then
                            Coach.Runner4 = Team.Players(i)
                            Exit For
                        Else
                            ' All four slots are taken, so nothing is assigned until the user
                            ' clears one by double-clicking its label.
                            MsgBox("empty a run frequency box, first (double-click on the player you wish to revmoe from the list)")
                            Exit For
                        End If
                    End If


                End If
            End If
        Next i
        ' The record is saved and redisplayed even when no player matched the selection.
        Call SaveCoach()
        Call ShowCoach()


    End Sub

    ''' <summary>
    ''' Works like the runner picker, but takes RB, TE and WR players and fills up to eight receiver
    ''' slots.
    ''' </summary>
    Private Sub cboPlayerRecFreq_SelectedIndexChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles cboPlayerRecFreq.SelectedIndexChanged
        Dim i As Int16
        Dim n As Int16

        For i = 1 To 100
            If TeamBritero.Team.Players(i) <> 0 Then
                FileGet(PlayerNum, Player, Team.Players(i))

                ' The eligible positions differ from the runner picker, so the combo for receivers
                ' has to be built from this same rule and order.
                If Trim(Player.Position1) = "RB" Or _
                 Trim(Player.Position1) = "TE" Or _
                 Trim(Player.Position1) = "WR" Then
                    n = n + 1

                    If n = cboPlayerRecFreq.SelectedIndex + 1 Then
                        If Trim(lblRecFreq1.Text) = "" Then
                            Coach.Receiver1 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRecFreq2.Text) = "" Then
                            Coach.Receiver2 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRecFreq3.Text) = "" Then
                            Coach.Receiver3 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRecFreq4.Text) = "" Then
                            Coach.Receiver4 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRecFreq5.Text) = "" Then
                            Coach.Receiver5 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRecFreq6.Text) = "" Then
                            Coach.Receiver6 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRecFreq7.Text) = "" Then
                            Coach.Receiver7 = Team.Players(i)
                            Exit For
                        ElseIf Trim(lblRecFreq8.Text) = "" Then
                            Coach.Receiver8 = Team.Players(i)
                            Exit For
                        Else
                            MsgBox("empty a rec frequency box, first (double-click on the player you wish to revmoe from the list)")
                            Exit For
                        End If
                    End If


                End If
            End If
        Next i

        Call SaveCoach()
        Call ShowCoach()

    End Sub

    Private Sub lblRunFreq1_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles lblRunFreq1.DoubleClick
        ' Clearing a slot sets both the player and its frequency to 0. Setting the spinner to 0
        ' also raises ValueChanged, which sets the matching Runner entry to 0.
        Coach.Runner1 = 0
        Coach.RunFreq1 = 0
        numRunFreq1.Value = 0
        ' Saved right away, and ShowCoach then blanks the label so the slot reads as free.
        Call SaveCoach()
        Call ShowCoach()
    End Sub

    Private Sub lblRunFreq2_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles lblRunFreq2.DoubleClick
        Coach.Runner2 = 0
        Coach.RunFreq2 = 0
        numRunFreq2.Value = 0
        Call SaveCoach()
        Call ShowCoach()
    End Sub

    Private Sub lblRunFreq3_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles lblRunFreq3.DoubleClick
        Coach.Runner3 = 0
        Coach.RunFreq3 = 0
        numRunFreq3.Value = 0
        Call SaveCoach()
        Call ShowCoach()
    End Sub

    Private Sub lblRunFreq4_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles lblRunFreq4.DoubleClick
        Coach.Runner4 = 0
        Coach.RunFreq4 = 0
        numRunFreq4.Value = 0
        Call SaveCoach()
        Call ShowCoach()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdNext.Click

        ' Saving before changing CoachCurrentRecord writes the edits to the record they belong to.
        Call SaveCoach()
        CoachCurrentRecord = CoachCurrentRecord + 1
        ' Stops at the last record instead of running past the end of the file.
        If CoachCurrentRecord > CoachLastRecord Then CoachCurrentRecord = CoachLastRecord
        Call ShowCoach()


    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdPrev.Click

        Call SaveCoach()

        CoachCurrentRecord = CoachCurrentRecord - 1
        ' Coach records are numbered from 1, so going back stops at the first record.
        If CoachCurrentRecord < 1 Then CoachCurrentRecord = 1
        Call ShowCoach()


    End Sub

    Private Sub cmdFileEnd_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdFileEnd.Click

        Call SaveCoach()
        CoachCurrentRecord = CoachLastRecord
        If CoachCurrentRecord > CoachLastRecord Then CoachCurrentRecord = CoachLastRecord
        Call ShowCoach()

    End Sub

    Private Sub cmdFileBegin_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdFileBegin.Click

        Call SaveCoach()
        CoachCurrentRecord = 1
        If CoachCurrentRecord < 1 Then CoachCurrentRecord = 1
        Call ShowCoach()

    End Sub

    Private Sub cboQuickFind_SelectedIndexChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cboQuickFind.SelectedIndexChanged

        Call SaveCoach()


        ' The quick-find combo is zero-based while record numbers start at 1, so index 0 opens
        ' record 1; the combo must list the coaches in record order.
        CoachCurrentRecord = cboQuickFind.SelectedIndex + 1
        Call ShowCoach()

    End Sub

    Private Sub btnHire_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnHire.Click
        ' The team record is read fresh so that only PreSpecifiedCoach changes when it is written
        ' back.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' The team stores the coach's record number, linking the team to the coach now shown.
        Team.PreSpecifiedCoach = CoachCurrentRecord

        FilePut(TeamNum, Team, TeamCurrentRecord)

        Call ShowCoach()

    End Sub

    Private Sub btnFire_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnFire.Click
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' 0 removes the link between the team and any coach.
        Team.PreSpecifiedCoach = 0

        FilePut(TeamNum, Team, TeamCurrentRecord)
        Call ShowCoach()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnNew.Click
        Dim a As Int16

        ' CoachCurrentRecord is 0 when no record is loaded yet, so there is nothing to save.
        If CoachCurrentRecord <> 0 Then Call SaveCoach()

        ' The new coach is added after the last record and becomes the current one.
        CoachCurrentRecord = CoachLastRecord + 1
        CoachLastRecord = CoachLastRecord + 1

        Coach.CoachName = "New Coach"
        Coach.CallFavorite = 0
        Coach.CallNotFavorite = 0
        Coach.DistributeBall = 0
        Coach.OffSubstitute = 0
        Coach.DefaultDefense = 0
        Coach.DefaultOffense = 0
        Coach.LeagueForThisTeam = 0
        Coach.LeagueName = ""
        Coach.LongYdgOffQ1 = 0
        Coach.LongYdgOffQ3 = 0
        Coach.LongYdgOffQ2 = 0
        Coach.ShortYdgOffQ4 = 0
        Coach.ShortYdgOffQ2 = 0
        Coach.ShortYdgOffQ1 = 0
        Coach.OffStyle = 0
        Coach.ThrowDeep = 0
        Coach.TeamName = ""
        Coach.TeamRecordForThisTeam = 0
        Coach.RunFreq1 = 0
        Coach.RunFreq2 = 0
        Coach.RunFreq3 = 0
        Coach.RunFreq4 = 0
        Coach.Runner1 = 0
        Coach.Runner2 = 0
        Coach.Runner3 = 0
        Coach.Runner4 = 0
        Coach.Receiver1 = 0
        Coach.Receiver2 = 0
        Coach.Receiver3 = 0
        Coach.Receiver4 = 0
        Coach.Receiver5 = 0
        Coach.Receiver6 = 0
        Coach.Receiver7 = 0
        Coach.Receiver8 = 0

        Coach.RecFreq1 = 0
        Coach.RecFreq2 = 0
        Coach.RecFreq3 = 0
        Coach.RecFreq4 = 0
        Coach.RecFreq5 = 0
        Coach.RecFreq6 = 0
        Coach.RecFreq7 = 0
        Coach.RecFreq8 = 0
        Coach.DefaultDefense = 0
        Coach.DefStyle = 0
        Coach.DefSubstitute = 0
        Coach.DegreeOfLatitude = 0
        Coach.PreventDefenseAhead = 0
        Coach.PreventDefenseBehind = 0
        Coach.PreventDefenseClose = 0
        Coach.PrimaryCover = 0
        Coach.ShortYdgDefAhead = 0
        Coach.ShortYdgDefBehind = 0
        Coach.ShortYdgDefClose = 0
        Coach.UseKey2Team = 0
        Coach.UsePreventDefense = 0

        ' Both play lists have 21 slots (0 to 20), and 0 marks a slot as empty.
        For a = 0 To 20
            Coach.Favorite(a) = 0
            Coach.NotFavorite(a) = 0
        Next a
        ' The blank record is written at once, so the file already holds it when ShowCoach reads
        ' it back.
        FilePut(CoachNum, Coach, CoachCurrentRecord)
        ' The scroll bar's value is used directly as a record number, so its maximum must grow
        ' with the file.
        HScrollBar1.Maximum = CoachLastRecord


        Call ShowCoach()


    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Call SaveCoach()
        ' Each scroll event saves the record being left and loads the record at the new position.
        CoachCurrentRecord = HScrollBar1.Value
        Call ShowCoach()
    End Sub

    ''' <summary>
    ''' Adds or removes the selected play in the not-favorite list, which holds at most 21 play
    ''' numbers across all formations. It then saves and refreshes both totals.
    ''' </summary>
    Private Sub chkListNotFav_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkListNotFav.ItemCheck
        Dim a As Int16
        Dim c As Int16
        Dim TotalFav As Int16

        ' Only the selected item is treated as the toggled one, and nothing happens while no item
        ' is selected.
        If chkListNotFav.SelectedIndex = -1 Then Exit Sub

        ' ItemCheck fires before the check state changes, so False here means the item is being
        ' checked, that is, added.
        If chkListNotFav.GetItemChecked(chkListNotFav.SelectedIndex) = False Then
            For a = 0 To 20

                ' The play number is global. For example, item index 4 in formation 1 is 4 + 1 +
                ' 50 = 55, and a play already in the list is not stored twice.
                If NotFavs(a) = chkListNotFav.SelectedIndex + 1 + _
                   OFormation * 50 Then
                    Exit For
                End If
            Next a


            If a = 21 Then
                For a = 0 To 20
                    ' The play goes into the first empty slot.
                    If NotFavs(a) = 0 Then
                        NotFavs(a) = chkListNotFav.SelectedIndex + 1 + _
                         OFormation * 50
                        Exit For
                    End If

                Next a
                ' No empty slot was found. The message names the limit, and the lists are rebuilt
                ' from the saved record.
                If a = 21 Then
                    MsgBox("Your Not Favorite list is full. Please deselect one " & _
                     "or more (from ANY formation) before adding another play." & _
                      Str(chkListNotFav.SelectedIndex))
                    Call SaveCoach()
                    Call ShowFavorites()
                    Exit Sub
                End If

            End If
        Else
            ' Unchecking clears the slot that holds this play number; the other slots keep their
            ' positions.
            For a = 0 To 20
                If NotFavs(a) = chkListNotFav.SelectedIndex + 1 + _
                   OFormation * 50 Then
                    NotFavs(a) = 0
                    Exit For
                End If

            Next a

        End If

        Call SaveCoach()

        ' The totals are counted from Coach.Favorite and Coach.NotFavorite after SaveCoach has
        ' run, in the same way as ShowFavorites.
        TotalFav = 0
        c = 0
        For a = 0 To 20

            If Coach.Favorite(a) <> 0 Then TotalFav = TotalFav + 1
            If Coach.NotFavorite(a) <> 0 Then c = c + 1
        Next a
        lblTotalFav.Text = "Total: " & Str(TotalFav)
        lblTotalNonFav.Text = "Total: " & Str(c)
    End Sub


    ''' <summary>
    ''' Works like the not-favorite handler, but on Favs: adding stores the play number in the first
    ''' empty slot unless it is already there, and removing clears its slot. It then saves and
    ''' refreshes both totals.
    ''' </summary>
    Private Sub chkListFav_ItemCheck(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkListFav.ItemCheck
        Dim a As Int16
        Dim c As Int16
        Dim TotalFav As Int16

        If chkListFav.SelectedIndex = -1 Then Exit Sub
        ' False means the item is about to become checked, because ItemCheck reports the state
        ' before the change.
        If chkListFav.GetItemChecked(chkListFav.SelectedIndex) = False Then
            For a = 0 To 20

                ' The duplicate check compares global play numbers, so the same index in another
                ' formation counts as a different play.
                If Favs(a) = chkListFav.SelectedIndex + 1 + _
                   OFormation * 50 Then
                    Exit For
                End If
            Next a

            If a = 21 Then
                For a = 0 To 20
                    If Favs(a) = 0 Then
                        Favs(a) = chkListFav.SelectedIndex + 1 + _
                         OFormation * 50
                        Exit For
                    End If
                Next a
                ' All 21 favorite slots are used across every formation, so the user has to free
                ' one first.
                If a = 21 Then
                    MsgBox("Your Favorite list is full. Please deselect one " & _
                     "or more (from ANY formation) before adding another play.")
                    Call SaveCoach()
                    Call ShowFavorites()
                    Exit Sub
                End If
            End If
        Else
            For a = 0 To 20
                If Favs(a) = chkListFav.SelectedIndex + 1 + _
                   OFormation * 50 Then
                    Favs(a) = 0
                    Exit For

                End If
            Next a
        End If

        Call SaveCoach()

        TotalFav = 0
        c = 0
        For a = 0 To 20

            If Coach.Favorite(a) <> 0 Then TotalFav = TotalFav + 1
            If Coach.NotFavorite(a) <> 0 Then c = c + 1
        Next a
        lblTotalFav.Text = "Total: " & Str(TotalFav)
        lblTotalNonFav.Text = "Total: " & Str(c)
    End Sub

    Private Sub mnuDefense_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles mnuDefense.Click
        Dim o As New frmCoachOldDef1

        ' The offense edits are saved first, and the coach the Defense form saved is shown after.
        SaveCoach()
        ' ShowDialog is modal, so ShowCoach waits until the defense form is closed.
        o.ShowDialog()
        ShowCoach()
    End Sub

End Class
