''' <summary>
''' Edits one league's 20-week game schedule, held as record LeagueCurrentRecord of the schedule
''' file in the shared Sched structure. Each week has a visitor array and a home array with 20 slots
''' each. A slot holds team record numbers, 0 marks an empty slot, and a visitor value raised by 100
''' marks a flagged game that List2 shows checked. Teams are picked from List1, then SetGames places
''' them in the first free slot of CurrentWeek. btnRemove deletes a slot and closes the gap. Every
''' week change or exit first calls SaveSched, which turns List2's check marks back into +100 flags
''' for the week being left, and then DisplayGames redraws the new week. Bulk buttons set or clear
''' flags across all weeks and write the record straight away.
''' </summary>
Public Class frmSchedule
    ''' <summary>
    ''' Team record number chosen as visitor, one more than its List1 index; 0 means none is chosen.
    ''' btnAccept checks for 0, and List1_DoubleClick uses it to decide which side a double-click
    ''' fills.
    ''' </summary>
    Dim VisitTeam As Short
    Dim HomeTeam As Short
    ''' <summary>
    ''' Week 1 to 20 that List2 shows and that SetGames, btnRemove and SaveSched act on. Each of
    ''' their Select Case blocks maps it to the matching WeekNVisitor/WeekNHome pair.
    ''' </summary>
    Dim CurrentWeek As Short

    Private Sub btnVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisitor.Click
        If List1.SelectedIndex < 0 Then Exit Sub
        ' List1 index 0 is team record 1, because Load fills List1 from records 1 to 56 in order.
        VisitTeam = List1.SelectedIndex + 1
        FileGet(TeamNum, Team, VisitTeam)
        ' The team record stores its colours as Win32 colour values, so they are converted before
        ' being put on the label.
        lblVisitor.BackColor = ColorTranslator.FromWin32(Team.NewKolor)
        lblVisitor.ForeColor = ColorTranslator.FromWin32(Team.NewKolor2)
        lblVisitor.Text = Team.TeamName.Trim
    End Sub

    Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHome.Click
        If List1.SelectedIndex < 0 Then Exit Sub
        HomeTeam = List1.SelectedIndex + 1
        FileGet(TeamNum, Team, HomeTeam)
        lblHome.BackColor = ColorTranslator.FromWin32(Team.NewKolor)
        lblHome.ForeColor = ColorTranslator.FromWin32(Team.NewKolor2)
        lblHome.Text = Team.TeamName.Trim
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Both selections must be set; they return to 0 after each accepted game.
        If VisitTeam = 0 Or HomeTeam = 0 Then
            MsgBox("Select teams, first.")
            Exit Sub
        End If
        ' SetGames writes the game and redraws List2. The labels and both selections are cleared
        ' afterwards, so the next double-click in List1 fills the visitor side again.
        Call SetGames()
        lblVisitor.Text = ""
        lblVisitor.BackColor = Color.WhiteSmoke
        lblHome.Text = ""
        lblHome.BackColor = Color.WhiteSmoke
        VisitTeam = 0
        HomeTeam = 0

    End Sub
    ''' <summary>
    ''' Adds row x of List2 for one slot, turning team record numbers into names through FileGet on
    ''' the team file. The shared Team buffer is overwritten by each read.
    ''' </summary>
    Sub ShowGames(ByVal x As Short, ByVal V As Short, ByVal H As Short)
        Dim X1, X2

        If V <> 0 Then
            ' A visitor of 100 or more is a flagged game, and the real record is V - 100; for
            ' example, 107 shows team record 7 and the row is checked.
            If V >= 100 Then
                FileGet(TeamNum, Team, V - 100)
                X1 = Team.TeamName.Trim
            Else
                FileGet(TeamNum, Team, V)
                X1 = Team.TeamName.Trim
            End If

            If H <> 0 Then
                FileGet(TeamNum, Team, H)
                X2 = Team.TeamName.Trim
            End If

            ' Str puts a leading space before positive numbers, so slot 3 becomes " 3 Visitor @
            ' Home".
            List2.Items.Add(Str(x) + " " + X1 + " @ " + X2)
            If V >= 100 Then
                ' Row x is assumed to be item x - 1. This holds only when List2 was cleared before
                ' row 1 and rows are added in order 1 to 20, as Load and DisplayGames do.
                List2.SetItemChecked(x - 1, True)
            End If
        Else
            ' An empty slot shows only its number, such as " 5" (2 characters) or " 12" (3
            ' characters). Button1 and Button2 rely on this short length to skip empty rows.
            List2.Items.Add(Str(x) + "")
        End If
    End Sub

    Private Sub frmSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is expected beside the executable; mnuHelp_Click opens the same path.
        HelpProvider1.HelpNamespace = Application.StartupPath + "\help_org.chm"
        Dim x As Short
        List1.Items.Clear()
        ' Exactly 56 team records are listed, so List1 index i always stands for record i + 1.
        For x = 1 To 56
            FileGet(TeamNum, Team, x)
            List1.Items.Add(Team.TeamName.Trim)
        Next

        ' The form always opens on week 1, whatever week was last edited.
        CurrentWeek = 1
        List2.Items.Clear()
        ' Loads this league's schedule record into the shared Sched. SaveSched and the bulk
        ' buttons later change this in-memory copy.
        FileGet(SchedNum, Sched, LeagueCurrentRecord)
        numPlayThrough.Value = Sched.PlayThrough
        lblRecord.Text = CurrentWeek
        lblLeague.Text = League.LeagueName
        For x = 1 To 20
            ' Fills List2 with week 1's 20 slots. The loop counter doubles as the slot number, and
            ' ShowGames uses it as the row number too.
            Call ShowGames(x, Sched.Week1Visitor(x), Sched.Week1Home(x))
        Next


    End Sub

    ''' <summary>
    ''' Redraws List2 for CurrentWeek and keeps the week label and the scroll bar in step with it.
    ''' Callers must set CurrentWeek first, and SaveSched the old week before changing it.
    ''' </summary>
    Sub DisplayGames()
        Dim xHomeTeam, xVisitTeam
        Select Case CurrentWeek
            Case 1
                ' The week's arrays are taken from Sched as it stands before the FileGet further
                ' down reads the record again.
                xVisitTeam = Sched.Week1Visitor
                xHomeTeam = Sched.Week1Home
            Case 2
                xVisitTeam = Sched.Week2Visitor
                xHomeTeam = Sched.Week2Home
            Case 3
                xVisitTeam = Sched.Week3Visitor
                xHomeTeam = Sched.Week3Home
            Case 4
                xVisitTeam = Sched.Week4Visitor
                xHomeTeam = Sched.Week4Home
            Case 5
                xVisitTeam = Sched.Week5Visitor
                xHomeTeam = Sched.Week5Home
            Case 6
                xVisitTeam = Sched.Week6Visitor
                xHomeTeam = Sched.Week6Home
            Case 7
                xVisitTeam = Sched.Week7Visitor
                xHomeTeam = Sched.Week7Home
            Case 8
                xVisitTeam = Sched.Week8Visitor
                xHomeTeam = Sched.Week8Home
            Case 9
                xVisitTeam = Sched.Week9Visitor
                xHomeTeam = Sched.Week9Home
            Case 10
                xVisitTeam = Sched.Week10Visitor
                xHomeTeam = Sched.Week10Home
            Case 11
                xVisitTeam = Sched.Week11Visitor
                xHomeTeam = Sched.Week11Home
            Case 12
                xVisitTeam = Sched.Week12Visitor
                xHomeTeam = Sched.Week12Home
            Case 13
                xVisitTeam = Sched.Week13Visitor
                xHomeTeam = Sched.Week13Home
            Case 14
                xVisitTeam = Sched.Week14Visitor
                xHomeTeam = Sched.Week14Home
            Case 15
                xVisitTeam = Sched.Week15Visitor
                xHomeTeam = Sched.Week15Home
            Case 16
                xVisitTeam = Sched.Week16Visitor
                xHomeTeam = Sched.Week16Home
            Case 17
                xVisitTeam = Sched.Week17Visitor
                xHomeTeam = Sched.Week17Home
            Case 18
                xVisitTeam = Sched.Week18Visitor
                xHomeTeam = Sched.Week18Home
            Case 19
                xVisitTeam = Sched.Week19Visitor
                xHomeTeam = Sched.Week19Home
            Case 20
                xVisitTeam = Sched.Week20Visitor
                xHomeTeam = Sched.Week20Home
        End Select
        ' Clearing first keeps row x at index x - 1, which ShowGames needs for SetItemChecked.
        List2.Items.Clear()
        ' Rereads the schedule record so the PlayThrough control matches the file.
        FileGet(SchedNum, Sched, LeagueCurrentRecord)
        numPlayThrough.Value = Sched.PlayThrough
        Dim x As Short
        For x = 1 To 20
            Call ShowGames(x, xVisitTeam(x), xHomeTeam(x))
        Next

        lblRecord.Text = CurrentWeek
        ' Sets the scroll bar to the shown week, so a later scroll starts from that week.
        HScrollBar1.Value = CurrentWeek
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Saves before closing so the check marks of the shown week reach the file.
        Call SaveSched()
        Me.Close()
    End Sub

    Private Sub btnNextWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' SaveSched must run while CurrentWeek still names the week on screen. Changing the week
        ' first would store List2's check marks under the next week.
        Call SaveSched()
        CurrentWeek += 1
        ' Wraps around: moving on from week 20 shows week 1.
        If CurrentWeek > 20 Then CurrentWeek = 1
        Call DisplayGames()
    End Sub

    Private Sub cmdFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileEnd.Click
        Call SaveSched()
        ' Jumps to the last week after saving the shown one.
        CurrentWeek = 20

        Call DisplayGames()

    End Sub

    Private Sub cmdFileBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileBegin.Click
        Call SaveSched()
        ' Jumps to the first week after saving the shown one.
        CurrentWeek = 1

        Call DisplayGames()
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Call SaveSched()
        CurrentWeek -= 1
        ' Unlike cmdNext, going back stops at week 1 instead of wrapping to week 20.
        If CurrentWeek < 1 Then CurrentWeek = 1
        Call DisplayGames()
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The scroll bar value has already moved, but CurrentWeek still names the old week, so
        ' this save goes to the week being left.
        Call SaveSched()

        ' The scroll bar value is used directly as the week number.
        CurrentWeek = HScrollBar1.Value
        Call DisplayGames()
    End Sub

    ''' <summary>
    ''' Adds the selected visitor/home pair as a new game in CurrentWeek and writes the schedule
    ''' record.
    ''' </summary>
    Sub SetGames()
        Dim xHomeTeam, xVisitTeam
        Dim x As Short
        ' Reads the record fresh so the search for a free slot sees the file's current state.
        FileGet(SchedNum, Sched, LeagueCurrentRecord)
        Select Case CurrentWeek
            Case 1
                ' Arrays are reference types, so the local names point at Sched's own arrays.
                ' Writes through them change Sched before FilePut; the same holds in btnRemove and
                ' SaveSched.
                xVisitTeam = Sched.Week1Visitor
                xHomeTeam = Sched.Week1Home
            Case 2
                xVisitTeam = Sched.Week2Visitor
                xHomeTeam = Sched.Week2Home
            Case 3
                xVisitTeam = Sched.Week3Visitor
                xHomeTeam = Sched.Week3Home
            Case 4
                xVisitTeam = Sched.Week4Visitor
                xHomeTeam = Sched.Week4Home
            Case 5
                xVisitTeam = Sched.Week5Visitor
                xHomeTeam = Sched.Week5Home
            Case 6
                xVisitTeam = Sched.Week6Visitor
                xHomeTeam = Sched.Week6Home
            Case 7
                xVisitTeam = Sched.Week7Visitor
                xHomeTeam = Sched.Week7Home
            Case 8
                xVisitTeam = Sched.Week8Visitor
                xHomeTeam = Sched.Week8Home
            Case 9
                xVisitTeam = Sched.Week9Visitor
                xHomeTeam = Sched.Week9Home
            Case 10
                xVisitTeam = Sched.Week10Visitor
                xHomeTeam = Sched.Week10Home
            Case 11
                xVisitTeam = Sched.Week11Visitor
                xHomeTeam = Sched.Week11Home
            Case 12
                xVisitTeam = Sched.Week12Visitor
                xHomeTeam = Sched.Week12Home
            Case 13
                xVisitTeam = Sched.Week13Visitor
                xHomeTeam = Sched.Week13Home
            Case 14
                xVisitTeam = Sched.Week14Visitor
                xHomeTeam = Sched.Week14Home
            Case 15
                xVisitTeam = Sched.Week15Visitor
                xHomeTeam = Sched.Week15Home
            Case 16
                xVisitTeam = Sched.Week16Visitor
                xHomeTeam = Sched.Week16Home
            Case 17
                xVisitTeam = Sched.Week17Visitor
                xHomeTeam = Sched.Week17Home
            Case 18
                xVisitTeam = Sched.Week18Visitor
                xHomeTeam = Sched.Week18Home
            Case 19
                xVisitTeam = Sched.Week19Visitor
                xHomeTeam = Sched.Week19Home
            Case 20
                xVisitTeam = Sched.Week20Visitor
                xHomeTeam = Sched.Week20Home
        End Select

        For x = 1 To 20
            ' A slot with both sides 0 is free; for example, with slots 1 to 3 filled the game
            ' goes into slot 4. If all 20 are filled nothing is added, but PlayThrough is still
            ' written and the list redrawn.
            If xVisitTeam(x) = 0 And xHomeTeam(x) = 0 Then
                ' The +100 flag makes the new game appear checked.
                xVisitTeam(x) = VisitTeam + 100
                xHomeTeam(x) = HomeTeam
                Exit For
            End If
        Next
        ' The PlayThrough control value is stored with every write of the schedule record.
        Sched.PlayThrough = numPlayThrough.Value
        FilePut(SchedNum, Sched, LeagueCurrentRecord)
        Call DisplayGames()

    End Sub

    ''' <summary>
    ''' Deletes the game in the selected List2 row from CurrentWeek, moves later games up to close
    ''' the gap, then writes and redraws.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim xHomeTeam, xVisitTeam
        Dim x As Short
        ' Reads the record fresh, so unsaved check-mark changes on screen are not part of this
        ' write.
        FileGet(SchedNum, Sched, LeagueCurrentRecord)
        Select Case CurrentWeek
            Case 1
                xVisitTeam = Sched.Week1Visitor
                xHomeTeam = Sched.Week1Home
            Case 2
                xVisitTeam = Sched.Week2Visitor
                xHomeTeam = Sched.Week2Home
            Case 3
                xVisitTeam = Sched.Week3Visitor
                xHomeTeam = Sched.Week3Home
            Case 4
                xVisitTeam = Sched.Week4Visitor
                xHomeTeam = Sched.Week4Home
            Case 5
                xVisitTeam = Sched.Week5Visitor
                xHomeTeam = Sched.Week5Home
            Case 6
                xVisitTeam = Sched.Week6Visitor
                xHomeTeam = Sched.Week6Home
            Case 7
                xVisitTeam = Sched.Week7Visitor
                xHomeTeam = Sched.Week7Home
            Case 8
                xVisitTeam = Sched.Week8Visitor
                xHomeTeam = Sched.Week8Home
            Case 9
                xVisitTeam = Sched.Week9Visitor
                xHomeTeam = Sched.Week9Home
            Case 10
                xVisitTeam = Sched.Week10Visitor
                xHomeTeam = Sched.Week10Home
            Case 11
                xVisitTeam = Sched.Week11Visitor
                xHomeTeam = Sched.Week11Home
            Case 12
                xVisitTeam = Sched.Week12Visitor
                xHomeTeam = Sched.Week12Home
            Case 13
                xVisitTeam = Sched.Week13Visitor
                xHomeTeam = Sched.Week13Home
            Case 14
                xVisitTeam = Sched.Week14Visitor
                xHomeTeam = Sched.Week14Home
            Case 15
                xVisitTeam = Sched.Week15Visitor
                xHomeTeam = Sched.Week15Home
            Case 16
                xVisitTeam = Sched.Week16Visitor
                xHomeTeam = Sched.Week16Home
            Case 17
                xVisitTeam = Sched.Week17Visitor
                xHomeTeam = Sched.Week17Home
            Case 18
                xVisitTeam = Sched.Week18Visitor
                xHomeTeam = Sched.Week18Home
            Case 19
                xVisitTeam = Sched.Week19Visitor
                xHomeTeam = Sched.Week19Home
            Case 20
                xVisitTeam = Sched.Week20Visitor
                xHomeTeam = Sched.Week20Home
        End Select

        ' Rows 0 to 19 map to slots 1 to 20. SelectedIndex is -1 when no row is selected.
        If List2.SelectedIndex < 20 And List2.SelectedIndex > -1 Then
            xVisitTeam(List2.SelectedIndex + 1) = 0
            xHomeTeam(List2.SelectedIndex + 1) = 0
        Else
            MsgBox("Select a game from the game list, first.")
            Exit Sub
        End If

        ' A zero slot takes the value of the slot after it, and that slot becomes 0, so the hole
        ' moves down one place per step. For example, with games in slots 1, 2 and 3, removing
        ' slot 2 moves game 3 into slot 2 and leaves slot 3 empty. Visitor and home are shifted
        ' separately; they stay paired because a slot is zeroed on both sides together.
        For x = 1 To 19
            If xVisitTeam(x) = 0 Then
                xVisitTeam(x) = xVisitTeam(x + 1)
                xVisitTeam(x + 1) = 0
            End If
            If xHomeTeam(x) = 0 Then
                xHomeTeam(x) = xHomeTeam(x + 1)
                xHomeTeam(x + 1) = 0
            End If
        Next

        ' Slot 20 has no successor, so it is cleared explicitly to end the week with an empty last
        ' slot.
        xVisitTeam(20) = 0
        xHomeTeam(20) = 0

        Sched.PlayThrough = numPlayThrough.Value

        FilePut(SchedNum, Sched, LeagueCurrentRecord)
        Call DisplayGames()
    End Sub
    ''' <summary>
    ''' Copies List2's check marks into the +100 flags of CurrentWeek's visitor array, then writes
    ''' the whole Sched record. There is no FileGet first, so every change held in memory is
    ''' written.
    ''' </summary>
    Sub SaveSched()
        Dim xHomeTeam, xVisitTeam
        Dim x As Short
        Select Case CurrentWeek
            Case 1
                xVisitTeam = Sched.Week1Visitor
                xHomeTeam = Sched.Week1Home
            Case 2
                xVisitTeam = Sched.Week2Visitor
                xHomeTeam = Sched.Week2Home
            Case 3
                xVisitTeam = Sched.Week3Visitor
                xHomeTeam = Sched.Week3Home
            Case 4
                xVisitTeam = Sched.Week4Visitor
                xHomeTeam = Sched.Week4Home
            Case 5
                xVisitTeam = Sched.Week5Visitor
                xHomeTeam = Sched.Week5Home
            Case 6
                xVisitTeam = Sched.Week6Visitor
                xHomeTeam = Sched.Week6Home
            Case 7
                xVisitTeam = Sched.Week7Visitor
                xHomeTeam = Sched.Week7Home
            Case 8
                xVisitTeam = Sched.Week8Visitor
                xHomeTeam = Sched.Week8Home
            Case 9
                xVisitTeam = Sched.Week9Visitor
                xHomeTeam = Sched.Week9Home
            Case 10
                xVisitTeam = Sched.Week10Visitor
                xHomeTeam = Sched.Week10Home
            Case 11
                xVisitTeam = Sched.Week11Visitor
                xHomeTeam = Sched.Week11Home
            Case 12
                xVisitTeam = Sched.Week12Visitor
                xHomeTeam = Sched.Week12Home
            Case 13
                xVisitTeam = Sched.Week13Visitor
                xHomeTeam = Sched.Week13Home
            Case 14
                xVisitTeam = Sched.Week14Visitor
                xHomeTeam = Sched.Week14Home
            Case 15
                xVisitTeam = Sched.Week15Visitor
                xHomeTeam = Sched.Week15Home
            Case 16
                xVisitTeam = Sched.Week16Visitor
                xHomeTeam = Sched.Week16Home
            Case 17
                xVisitTeam = Sched.Week17Visitor
                xHomeTeam = Sched.Week17Home
            Case 18
                xVisitTeam = Sched.Week18Visitor
                xHomeTeam = Sched.Week18Home
            Case 19
                xVisitTeam = Sched.Week19Visitor
                xHomeTeam = Sched.Week19Home
            Case 20
                xVisitTeam = Sched.Week20Visitor
                xHomeTeam = Sched.Week20Home
        End Select

        ' Row x is slot x + 1. A checked row gets 100 added once, for example 7 becomes 107. An
        ' unchecked row loses it, for example 107 becomes 7. Values already in the right state are
        ' left alone.
        For x = 0 To List2.Items.Count - 1
            If List2.GetItemChecked(x) = True Then
                If xVisitTeam(x + 1) < 100 Then xVisitTeam(x + 1) = xVisitTeam(x + 1) + 100
            Else
                If xVisitTeam(x + 1) >= 100 Then xVisitTeam(x + 1) = xVisitTeam(x + 1) - 100
            End If
        Next

        ' The PlayThrough control value goes into the same write.
        Sched.PlayThrough = numPlayThrough.Value

        FilePut(SchedNum, Sched, LeagueCurrentRecord)
    End Sub

    ''' <summary>
    ''' Double-clicking a team fills the visitor on the first double-click. The second fills the
    ''' home side and accepts the game at once.
    ''' </summary>
    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.DoubleClick
        If VisitTeam = 0 Then
            btnVisitor.PerformClick()
        Else
            If HomeTeam = 0 Then
                btnHome.PerformClick()
                ' Accepting resets both selections to 0, so every two double-clicks make one game.
                btnAccept.PerformClick()
            End If


        End If

    End Sub

    ''' <summary>
    ''' Checks every row that holds a game. Only List2 changes here; SaveSched stores the marks on
    ''' the next week change or exit.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x As Short
        For x = 0 To 19
            ' When List2 has fewer than 20 rows, Items(x) throws and the Catch ends the loop.
            Try
                ' Filled rows are longer than 5 characters, while number-only rows such as " 12"
                ' are 2 or 3, so empty slots are skipped.
                If Len(List2.Items(x)) > 5 Then
                    List2.SetItemChecked(x, True)
                End If
            Catch
                Exit Sub
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Unchecks every row that holds a game, using the same length test. The change lasts only
    ''' until SaveSched writes it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim x As Short
        For x = 0 To 19
            Try
                If Len(List2.Items(x)) > 5 Then
                    List2.SetItemChecked(x, False)
                End If
            Catch
                Exit Sub
            End Try
        Next

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Opens the help file whose path Load set.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

    End Sub

    ''' <summary>
    ''' Flags every game in all 20 weeks in which the team selected in List1 plays, on either side.
    ''' It then writes the schedule and sets the game-option month.
    ''' </summary>
    Private Sub btnSelectedTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectedTeam.Click
        Dim Y As Short
        Dim X As Short

        X = List1.SelectedIndex + 1

        ' X is 0 when nothing is selected (SelectedIndex -1).
        If X = 0 Then Exit Sub

        For Y = 1 To 20
            ' Home match: the visitor is flagged only if it is not flagged yet. Visitor match: a
            ' flagged visitor already reads X + 100, not X, so it is never raised twice.
            If Sched.Week1Home(Y) = X Then If Sched.Week1Visitor(Y) < 100 Then Sched.Week1Visitor(Y) = Sched.Week1Visitor(Y) + 100
            If Sched.Week1Visitor(Y) = X Then Sched.Week1Visitor(Y) = Sched.Week1Visitor(Y) + 100

            If Sched.Week2Home(Y) = X Then If Sched.Week2Visitor(Y) < 100 Then Sched.Week2Visitor(Y) = Sched.Week2Visitor(Y) + 100
            If Sched.Week2Visitor(Y) = X Then Sched.Week2Visitor(Y) = Sched.Week2Visitor(Y) + 100

            If Sched.Week3Home(Y) = X Then If Sched.Week3Visitor(Y) < 100 Then Sched.Week3Visitor(Y) = Sched.Week3Visitor(Y) + 100
            If Sched.Week3Visitor(Y) = X Then Sched.Week3Visitor(Y) = Sched.Week3Visitor(Y) + 100

            If Sched.Week4Home(Y) = X Then If Sched.Week4Visitor(Y) < 100 Then Sched.Week4Visitor(Y) = Sched.Week4Visitor(Y) + 100
            If Sched.Week4Visitor(Y) = X Then Sched.Week4Visitor(Y) = Sched.Week4Visitor(Y) + 100

            If Sched.Week5Home(Y) = X Then If Sched.Week5Visitor(Y) < 100 Then Sched.Week5Visitor(Y) = Sched.Week5Visitor(Y) + 100
            If Sched.Week5Visitor(Y) = X Then Sched.Week5Visitor(Y) = Sched.Week5Visitor(Y) + 100

            If Sched.Week6Home(Y) = X Then If Sched.Week6Visitor(Y) < 100 Then Sched.Week6Visitor(Y) = Sched.Week6Visitor(Y) + 100
            If Sched.Week6Visitor(Y) = X Then Sched.Week6Visitor(Y) = Sched.Week6Visitor(Y) + 100

            If Sched.Week7Home(Y) = X Then If Sched.Week7Visitor(Y) < 100 Then Sched.Week7Visitor(Y) = Sched.Week7Visitor(Y) + 100
            If Sched.Week7Visitor(Y) = X Then Sched.Week7Visitor(Y) = Sched.Week7Visitor(Y) + 100

            If Sched.Week8Home(Y) = X Then If Sched.Week8Visitor(Y) < 100 Then Sched.Week8Visitor(Y) = Sched.Week8Visitor(Y) + 100
            If Sched.Week8Visitor(Y) = X Then Sched.Week8Visitor(Y) = Sched.Week8Visitor(Y) + 100

            If Sched.Week9Home(Y) = X Then If Sched.Week9Visitor(Y) < 100 Then Sched.Week9Visitor(Y) = Sched.Week9Visitor(Y) + 100
            If Sched.Week9Visitor(Y) = X Then Sched.Week9Visitor(Y) = Sched.Week9Visitor(Y) + 100

            If Sched.Week10Home(Y) = X Then If Sched.Week10Visitor(Y) < 100 Then Sched.Week10Visitor(Y) = Sched.Week10Visitor(Y) + 100
            If Sched.Week10Visitor(Y) = X Then Sched.Week10Visitor(Y) = Sched.Week10Visitor(Y) + 100

            If Sched.Week11Home(Y) = X Then If Sched.Week11Visitor(Y) < 100 Then Sched.Week11Visitor(Y) = Sched.Week11Visitor(Y) + 100
            If Sched.Week11Visitor(Y) = X Then Sched.Week11Visitor(Y) = Sched.Week11Visitor(Y) + 100

            If Sched.Week12Home(Y) = X Then If Sched.Week12Visitor(Y) < 100 Then Sched.Week12Visitor(Y) = Sched.Week12Visitor(Y) + 100
            If Sched.Week12Visitor(Y) = X Then Sched.Week12Visitor(Y) = Sched.Week12Visitor(Y) + 100

            If Sched.Week13Home(Y) = X Then If Sched.Week13Visitor(Y) < 100 Then Sched.Week13Visitor(Y) = Sched.Week13Visitor(Y) + 100
            If Sched.Week13Visitor(Y) = X Then Sched.Week13Visitor(Y) = Sched.Week13Visitor(Y) + 100

            If Sched.Week14Home(Y) = X Then If Sched.Week14Visitor(Y) < 100 Then Sched.Week14Visitor(Y) = Sched.Week14Visitor(Y) + 100
            If Sched.Week14Visitor(Y) = X Then Sched.Week14Visitor(Y) = Sched.Week14Visitor(Y) + 100

            If Sched.Week15Home(Y) = X Then If Sched.Week15Visitor(Y) < 100 Then Sched.Week15Visitor(Y) = Sched.Week15Visitor(Y) + 100
            If Sched.Week15Visitor(Y) = X Then Sched.Week15Visitor(Y) = Sched.Week15Visitor(Y) + 100

            If Sched.Week16Home(Y) = X Then If Sched.Week16Visitor(Y) < 100 Then Sched.Week16Visitor(Y) = Sched.Week16Visitor(Y) + 100
            If Sched.Week16Visitor(Y) = X Then Sched.Week16Visitor(Y) = Sched.Week16Visitor(Y) + 100

            If Sched.Week17Home(Y) = X Then If Sched.Week17Visitor(Y) < 100 Then Sched.Week17Visitor(Y) = Sched.Week17Visitor(Y) + 100
            If Sched.Week17Visitor(Y) = X Then Sched.Week17Visitor(Y) = Sched.Week17Visitor(Y) + 100

            If Sched.Week18Home(Y) = X Then If Sched.Week18Visitor(Y) < 100 Then Sched.Week18Visitor(Y) = Sched.Week18Visitor(Y) + 100
            If Sched.Week18Visitor(Y) = X Then Sched.Week18Visitor(Y) = Sched.Week18Visitor(Y) + 100

            If Sched.Week19Home(Y) = X Then If Sched.Week19Visitor(Y) < 100 Then Sched.Week19Visitor(Y) = Sched.Week19Visitor(Y) + 100
            If Sched.Week19Visitor(Y) = X Then Sched.Week19Visitor(Y) = Sched.Week19Visitor(Y) + 100

            If Sched.Week20Home(Y) = X Then If Sched.Week20Visitor(Y) < 100 Then Sched.Week20Visitor(Y) = Sched.Week20Visitor(Y) + 100
            If Sched.Week20Visitor(Y) = X Then Sched.Week20Visitor(Y) = Sched.Week20Visitor(Y) + 100
        Next
        ' Writes the in-memory Sched without reading it again, so unsaved flags from other actions
        ' go along too.
        FilePut(SchedNum, Sched, LeagueCurrentRecord)

        'fix the month of the game - so tick will activate the GameScript
        FileGet(GameOptionNum, GameOption, 1)
        ' Record 1 of the game-option file holds GameOption, and Month is set to 1 there.
        GameOption.Month = 1
        FilePut(GameOptionNum, GameOption, 1)
        ' DisplayGames rereads the record just written, so the shown week reflects the new flags.
        DisplayGames()

    End Sub

    ''' <summary>
    ''' Flags every scheduled game in all 20 weeks and writes the schedule and the game-option
    ''' month.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim y As Short

        For y = 1 To 20
            ' Both sides nonzero means a real game; an unflagged visitor is raised by 100, for
            ' example 7 becomes 107.
            If Sched.Week1Home(y) <> 0 And Sched.Week1Visitor(y) <> 0 Then If Sched.Week1Visitor(y) < 100 Then Sched.Week1Visitor(y) = Sched.Week1Visitor(y) + 100
            If Sched.Week2Home(y) <> 0 And Sched.Week2Visitor(y) <> 0 Then If Sched.Week2Visitor(y) < 100 Then Sched.Week2Visitor(y) = Sched.Week2Visitor(y) + 100
            If Sched.Week3Home(y) <> 0 And Sched.Week3Visitor(y) <> 0 Then If Sched.Week3Visitor(y) < 100 Then Sched.Week3Visitor(y) = Sched.Week3Visitor(y) + 100
            If Sched.Week4Home(y) <> 0 And Sched.Week4Visitor(y) <> 0 Then If Sched.Week4Visitor(y) < 100 Then Sched.Week4Visitor(y) = Sched.Week4Visitor(y) + 100
            If Sched.Week5Home(y) <> 0 And Sched.Week5Visitor(y) <> 0 Then If Sched.Week5Visitor(y) < 100 Then Sched.Week5Visitor(y) = Sched.Week5Visitor(y) + 100
            If Sched.Week6Home(y) <> 0 And Sched.Week6Visitor(y) <> 0 Then If Sched.Week6Visitor(y) < 100 Then Sched.Week6Visitor(y) = Sched.Week6Visitor(y) + 100
            If Sched.Week7Home(y) <> 0 And Sched.Week7Visitor(y) <> 0 Then If Sched.Week7Visitor(y) < 100 Then Sched.Week7Visitor(y) = Sched.Week7Visitor(y) + 100
            If Sched.Week8Home(y) <> 0 And Sched.Week8Visitor(y) <> 0 Then If Sched.Week8Visitor(y) < 100 Then Sched.Week8Visitor(y) = Sched.Week8Visitor(y) + 100
            If Sched.Week9Home(y) <> 0 And Sched.Week9Visitor(y) <> 0 Then If Sched.Week9Visitor(y) < 100 Then Sched.Week9Visitor(y) = Sched.Week9Visitor(y) + 100
            If Sched.Week10Home(y) <> 0 And Sched.Week10Visitor(y) <> 0 Then If Sched.Week10Visitor(y) < 100 Then Sched.Week10Visitor(y) = Sched.Week10Visitor(y) + 100
            If Sched.Week11Home(y) <> 0 And Sched.Week11Visitor(y) <> 0 Then If Sched.Week11Visitor(y) < 100 Then Sched.Week11Visitor(y) = Sched.Week11Visitor(y) + 100
            If Sched.Week12Home(y) <> 0 And Sched.Week12Visitor(y) <> 0 Then If Sched.Week12Visitor(y) < 100 Then Sched.Week12Visitor(y) = Sched.Week12Visitor(y) + 100
            If Sched.Week13Home(y) <> 0 And Sched.Week13Visitor(y) <> 0 Then If Sched.Week13Visitor(y) < 100 Then Sched.Week13Visitor(y) = Sched.Week13Visitor(y) + 100
            If Sched.Week14Home(y) <> 0 And Sched.Week14Visitor(y) <> 0 Then If Sched.Week14Visitor(y) < 100 Then Sched.Week14Visitor(y) = Sched.Week14Visitor(y) + 100
            If Sched.Week15Home(y) <> 0 And Sched.Week15Visitor(y) <> 0 Then If Sched.Week15Visitor(y) < 100 Then Sched.Week15Visitor(y) = Sched.Week15Visitor(y) + 100
            If Sched.Week16Home(y) <> 0 And Sched.Week16Visitor(y) <> 0 Then If Sched.Week16Visitor(y) < 100 Then Sched.Week16Visitor(y) = Sched.Week16Visitor(y) + 100
            If Sched.Week17Home(y) <> 0 And Sched.Week17Visitor(y) <> 0 Then If Sched.Week17Visitor(y) < 100 Then Sched.Week17Visitor(y) = Sched.Week17Visitor(y) + 100
            If Sched.Week18Home(y) <> 0 And Sched.Week18Visitor(y) <> 0 Then If Sched.Week18Visitor(y) < 100 Then Sched.Week18Visitor(y) = Sched.Week18Visitor(y) + 100
            If Sched.Week19Home(y) <> 0 And Sched.Week19Visitor(y) <> 0 Then If Sched.Week19Visitor(y) < 100 Then Sched.Week19Visitor(y) = Sched.Week19Visitor(y) + 100
            If Sched.Week20Home(y) <> 0 And Sched.Week20Visitor(y) <> 0 Then If Sched.Week20Visitor(y) < 100 Then Sched.Week20Visitor(y) = Sched.Week20Visitor(y) + 100
        Next

        ' Writes the in-memory Sched as changed by the loop.
        FilePut(SchedNum, Sched, LeagueCurrentRecord)

        'fix the month of the game - so tick will activate the GameScript
        FileGet(GameOptionNum, GameOption, 1)
        ' Sets Month to 1 in record 1 of the game-option file, as btnSelectedTeam_Click does.
        GameOption.Month = 1
        FilePut(GameOptionNum, GameOption, 1)

        DisplayGames()

    End Sub

    ''' <summary>
    ''' Removes the flag from every game in all 20 weeks and writes the schedule. The game-option
    ''' month is left unchanged.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim y As Short
        For y = 1 To 20
            ' Only values above 100 are lowered, for example 107 becomes 7; a value of exactly 100
            ' stays as it is.
            If Sched.Week1Home(y) <> 0 And Sched.Week1Visitor(y) <> 0 Then If Sched.Week1Visitor(y) > 100 Then Sched.Week1Visitor(y) = Sched.Week1Visitor(y) - 100
            If Sched.Week2Home(y) <> 0 And Sched.Week2Visitor(y) <> 0 Then If Sched.Week2Visitor(y) > 100 Then Sched.Week2Visitor(y) = Sched.Week2Visitor(y) - 100
            If Sched.Week3Home(y) <> 0 And Sched.Week3Visitor(y) <> 0 Then If Sched.Week3Visitor(y) > 100 Then Sched.Week3Visitor(y) = Sched.Week3Visitor(y) - 100
            If Sched.Week4Home(y) <> 0 And Sched.Week4Visitor(y) <> 0 Then If Sched.Week4Visitor(y) > 100 Then Sched.Week4Visitor(y) = Sched.Week4Visitor(y) - 100
            If Sched.Week5Home(y) <> 0 And Sched.Week5Visitor(y) <> 0 Then If Sched.Week5Visitor(y) > 100 Then Sched.Week5Visitor(y) = Sched.Week5Visitor(y) - 100
            If Sched.Week6Home(y) <> 0 And Sched.Week6Visitor(y) <> 0 Then If Sched.Week6Visitor(y) > 100 Then Sched.Week6Visitor(y) = Sched.Week6Visitor(y) - 100
            If Sched.Week7Home(y) <> 0 And Sched.Week7Visitor(y) <> 0 Then If Sched.Week7Visitor(y) > 100 Then Sched.Week7Visitor(y) = Sched.Week7Visitor(y) - 100
            If Sched.Week8Home(y) <> 0 And Sched.Week8Visitor(y) <> 0 Then If Sched.Week8Visitor(y) > 100 Then Sched.Week8Visitor(y) = Sched.Week8Visitor(y) - 100
            If Sched.Week9Home(y) <> 0 And Sched.Week9Visitor(y) <> 0 Then If Sched.Week9Visitor(y) > 100 Then Sched.Week9Visitor(y) = Sched.Week9Visitor(y) - 100
            If Sched.Week10Home(y) <> 0 And Sched.Week10Visitor(y) <> 0 Then If Sched.Week10Visitor(y) > 100 Then Sched.Week10Visitor(y) = Sched.Week10Visitor(y) - 100
            If Sched.Week11Home(y) <> 0 And Sched.Week11Visitor(y) <> 0 Then If Sched.Week11Visitor(y) > 100 Then Sched.Week11Visitor(y) = Sched.Week11Visitor(y) - 100
            If Sched.Week12Home(y) <> 0 And Sched.Week12Visitor(y) <> 0 Then If Sched.Week12Visitor(y) > 100 Then Sched.Week12Visitor(y) = Sched.Week12Visitor(y) - 100
            If Sched.Week13Home(y) <> 0 And Sched.Week13Visitor(y) <> 0 Then If Sched.Week13Visitor(y) > 100 Then Sched.Week13Visitor(y) = Sched.Week13Visitor(y) - 100
            If Sched.Week14Home(y) <> 0 And Sched.Week14Visitor(y) <> 0 Then If Sched.Week14Visitor(y) > 100 Then Sched.Week14Visitor(y) = Sched.Week14Visitor(y) - 100
            If Sched.Week15Home(y) <> 0 And Sched.Week15Visitor(y) <> 0 Then If Sched.Week15Visitor(y) > 100 Then Sched.Week15Visitor(y) = Sched.Week15Visitor(y) - 100
            If Sched.Week16Home(y) <> 0 And Sched.Week16Visitor(y) <> 0 Then If Sched.Week16Visitor(y) > 100 Then Sched.Week16Visitor(y) = Sched.Week16Visitor(y) - 100
            If Sched.Week17Home(y) <> 0 And Sched.Week17Visitor(y) <> 0 Then If Sched.Week17Visitor(y) > 100 Then Sched.Week17Visitor(y) = Sched.Week17Visitor(y) - 100
            If Sched.Week18Home(y) <> 0 And Sched.Week18Visitor(y) <> 0 Then If Sched.Week18Visitor(y) > 100 Then Sched.Week18Visitor(y) = Sched.Week18Visitor(y) - 100
            If Sched.Week19Home(y) <> 0 And Sched.Week19Visitor(y) <> 0 Then If Sched.Week19Visitor(y) > 100 Then Sched.Week19Visitor(y) = Sched.Week19Visitor(y) - 100
            If Sched.Week20Home(y) <> 0 And Sched.Week20Visitor(y) <> 0 Then If Sched.Week20Visitor(y) > 100 Then Sched.Week20Visitor(y) = Sched.Week20Visitor(y) - 100
        Next
        ' Writes the cleared flags; DisplayGames then rereads and shows them unchecked.
        FilePut(SchedNum, Sched, LeagueCurrentRecord)

        DisplayGames()

    End Sub

End Class
