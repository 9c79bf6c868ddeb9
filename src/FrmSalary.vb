''' <summary>
''' Lets the user view and edit one team's player salaries, ten rows at a time, for the salary field
''' chosen by LeagueCurrentRecord (1 to 5). On load the team record is read, and each occupied slot
''' of Team.Players fills the same index of the Salary array from the player file. ShowSalary paints
''' the ten rows starting at CurrentTop, and RefreshSalary sums the whole array into the total
''' label. A digit keypad builds a number in txtAdd, and btnEquals either adds it to or replaces the
''' selected row's salary, stores it in Salary and moves the selection down. The exit menu writes
''' the array back through SaveSalaries, while the two zeroing menu commands write the player file
''' directly and then clear the array.
''' </summary>
Public Class frmSalary
    ''' <summary>
    ''' CurrentTop is the Salary index shown in the first row, so row r shows index CurrentTop + r -
    ''' 1. OldTop holds the value CurrentTop had before a scroll and is read by Scroller.
    ''' </summary>
    Dim OldTop, CurrentTop As Short
    ''' <summary>
    ''' Indexed by the same slot numbers as Team.Players (1 to 100). Values are kept as text, which
    ''' is how txtSalary boxes and the player record fields are filled, and are summed through Val.
    ''' </summary>
    Dim Salary(100) As String
    Dim TotalSalary As Integer
    ''' <summary>
    ''' Selected row on screen, 1 to 10, taken from the rdo1..rdo10 radio buttons by FindPlayer, not
    ''' a player record number.
    ''' </summary>
    Dim CurrentPlayer As Short
    Dim AddToSalary As Short
    ''' <summary>
    ''' "add" makes btnEquals add txtAdd to the current salary. Any other value, including the empty
    ''' string it is reset to, makes btnEquals replace the salary with txtAdd.
    ''' </summary>
    Dim OpType As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Salaries edited on screen live only in the Salary array until this call copies them into
        ' the player file, so closing any other way leaves the file unchanged.
        SaveSalaries()

        Me.Close()
    End Sub

    Private Sub frmSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Short

        ' Rereads the current team record so the Players slot list matches the file before
        ' salaries are looked up.
        FileGet(TeamNum, Team, TeamCurrentRecord)

        OldTop = 1
        CurrentTop = 1
        CurrentPlayer = 1

        lblTeam.Text = Trim(Team.TeamName)
        lblTeam.BackColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor)
        lblTeam.ForeColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor2)

        rdo1.Checked = True

        ' Clears every slot first so empty slots, and any LeagueCurrentRecord outside 1 to 5, show
        ' a salary of 0.
        For i = 1 To 100
            Salary(i) = 0
        Next

        For i = 1 To 100
            ' A nonzero entry is the player's record number in the player file, and zero marks an
            ' empty slot.
            If Team.Players(i) Then
                FileGet(PlayerNum, Player, Team.Players(i))

                ' Only one of the five salary fields is edited per session, chosen by
                ' LeagueCurrentRecord, and SaveSalaries and the zeroing commands use the same
                ' choice.
                Select Case LeagueCurrentRecord
                    Case 1
                        Salary(i) = Player.Salary1
                    Case 2
                        Salary(i) = Player.Salary2
                    Case 3
                        Salary(i) = Player.Salary3
                    Case 4
                        Salary(i) = Player.Salary4
                    Case 5
                        Salary(i) = Player.Salary5
                End Select
            End If
        Next

        ' Total is computed before painting so the label is correct from the first display.
        RefreshSalary()
        ShowSalary()
    End Sub

    ''' <summary>
    ''' Recomputes the total from the whole array, not just the visible rows, so it includes
    ''' salaries scrolled out of view.
    ''' </summary>
    Public Sub RefreshSalary()

        Dim i As Short

        TotalSalary = 0

        For i = 1 To 100
            ' Val reads a leading number and ignores the space that Str puts before values stored
            ' by btnEquals, so " 155" counts as 155.
            TotalSalary = TotalSalary + Val(Salary(i))
        Next

        lblTotal.Text = CStr(TotalSalary)

    End Sub

    ''' <summary>
    ''' Fills the ten name labels and salary boxes from the player file and the Salary array,
    ''' starting at index CurrentTop.
    ''' </summary>
    Public Sub ShowSalary()


        Dim i As Short
        Dim TempString As String

        ' Clamps the window to 1..90 so CurrentTop + 9 never passes 99; for example paging from 91
        ' after row 10 is entered snaps back to 90.
        If OldTop = 0 Then OldTop = 1
        If CurrentTop = 0 Then CurrentTop = 1
        If CurrentTop > 90 Then CurrentTop = 90

        ' Keeps the scroll bar in step when CurrentTop changes without scrolling, such as after
        ' row 10 is entered in btnEquals.
        VScrollBar1.Value = CurrentTop

        For i = 0 To 9
            ' Empty slots show a blank name but still show their Salary value.
            If Team.Players(CurrentTop + i) Then
                FileGet(PlayerNum, Player, Team.Players(CurrentTop + i))
                ' Row text is first initial, a dot, last name, first position, age and the first
                ' element of six rating arrays, joined with fixed spacing.
                TempString = CStr(CStr(Mid(Player.FirstName, 1, 1)) & "." & CStr(Player.LastName) & CStr(Player.Position1) & "  " & CStr(Player.Age) & "   " & CStr(Player.RatingX(0).ToString) & " " & CStr(Player.RatingA(0).ToString) & " " & CStr(Player.RatingB(0).ToString) & " " & CStr(Player.RatingC(0).ToString) & " " & CStr(Player.RatingD(0).ToString) & " " & CStr(Player.RatingE(0).ToString))
            Else
                TempString = ""
            End If

            Select Case i

                Case 0
                    lblName1.Text = CStr(TempString)
                    txtSalary1.Text = CStr(Salary(CurrentTop + i))
                Case 1
                    lblName2.Text = CStr(TempString)
                    txtSalary2.Text = CStr(Salary(CurrentTop + i))
                Case 2
                    lblName3.Text = CStr(TempString)
                    txtSalary3.Text = CStr(Salary(CurrentTop + i))
                Case 3
                    lblName4.Text = CStr(TempString)
                    txtSalary4.Text = CStr(Salary(CurrentTop + i))
                Case 4
                    lblName5.Text = CStr(TempString)
                    txtSalary5.Text = CStr(Salary(CurrentTop + i))
                Case 5
                    lblName6.Text = CStr(TempString)
                    txtSalary6.Text = CStr(Salary(CurrentTop + i))
                Case 6
                    lblName7.Text = CStr(TempString)
                    txtSalary7.Text = CStr(Salary(CurrentTop + i))
                Case 7
                    lblName8.Text = CStr(TempString)
                    txtSalary8.Text = CStr(Salary(CurrentTop + i))
                Case 8
                    lblName9.Text = CStr(TempString)
                    txtSalary9.Text = CStr(Salary(CurrentTop + i))
                Case 9
                    lblName10.Text = CStr(TempString)
                    txtSalary10.Text = CStr(Salary(CurrentTop + i))

            End Select

        Next


    End Sub

    ''' <summary>
    ''' Writes the Salary values for the old window into the salary boxes, then moves the window to
    ''' the scroll bar position and repaints.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll

        Dim i As Short

        ' Saved before CurrentTop changes so Scroller reads the indexes of the window being left.
        OldTop = CurrentTop

        For i = 0 To 9
            Select Case i
                Case 1
                    Scroller(i, txtSalary1)
                Case 2
                    Scroller(i, txtSalary2)
                Case 3
                    Scroller(i, txtSalary3)
                Case 4
                    Scroller(i, txtSalary4)
                Case 5
                    Scroller(i, txtSalary5)
                Case 6
                    Scroller(i, txtSalary6)
                Case 7
                    Scroller(i, txtSalary7)
                Case 8
                    Scroller(i, txtSalary8)
                Case 9
                    Scroller(i, txtSalary9)
                Case 10
                    Scroller(i, txtSalary10)
            End Select
        Next


        ' The new top comes straight from the scroll bar, and ShowSalary then clamps it and writes
        ' it back.
        CurrentTop = VScrollBar1.Value

        ShowSalary()

    End Sub

    ''' <summary>
    ''' Puts Salary(OldTop + x) into the given text box, so box x shows the slot x rows below the
    ''' old top.
    ''' </summary>
    Public Sub Scroller(ByVal x As Short, ByVal y As TextBox)
        y.Text = Salary(OldTop + x)
    End Sub

    ''' <summary>
    ''' Clears the keypad entry and zeroes the selected row's salary in the array through Calculator
    ''' case 10, then updates the total.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        FindPlayer()
        Calculator(10)
        RefreshSalary()
    End Sub

    ''' <summary>
    ''' Turns the checked radio button into a row number. If none is checked, CurrentPlayer keeps
    ''' its last value, which starts at 1 on load.
    ''' </summary>
    Public Sub FindPlayer()
        If rdo1.Checked Then CurrentPlayer = 1
        If rdo2.Checked Then CurrentPlayer = 2
        If rdo3.Checked Then CurrentPlayer = 3
        If rdo4.Checked Then CurrentPlayer = 4
        If rdo5.Checked Then CurrentPlayer = 5
        If rdo6.Checked Then CurrentPlayer = 6
        If rdo7.Checked Then CurrentPlayer = 7
        If rdo8.Checked Then CurrentPlayer = 8
        If rdo9.Checked Then CurrentPlayer = 9
        If rdo10.Checked Then CurrentPlayer = 10
    End Sub
    ''' <summary>
    ''' Digits 0 to 9 are appended to txtAdd, so pressing 3 then 5 builds "35". Code 10 empties
    ''' txtAdd and sets the selected row's Salary slot to 0.
    ''' </summary>
    Public Sub Calculator(ByVal x As Short)

        Select Case x
            Case 0
                txtAdd.Text = txtAdd.Text & CStr("0").TrimStart
            Case 1
                txtAdd.Text = txtAdd.Text & CStr("1").TrimStart
            Case 2
                txtAdd.Text = txtAdd.Text & CStr("2").TrimStart
            Case 3
                txtAdd.Text = txtAdd.Text & CStr("3").TrimStart
            Case 4
                txtAdd.Text = txtAdd.Text & CStr("4").TrimStart
            Case 5
                txtAdd.Text = txtAdd.Text & CStr("5").TrimStart
            Case 6
                txtAdd.Text = txtAdd.Text & CStr("6").TrimStart
            Case 7
                txtAdd.Text = txtAdd.Text & CStr("7").TrimStart
            Case 8
                txtAdd.Text = txtAdd.Text & CStr("8").TrimStart
            Case 9
                txtAdd.Text = txtAdd.Text & CStr("9").TrimStart
            Case 10
                txtAdd.Text = ""
                ' Uses the CurrentPlayer set by FindPlayer, so callers must call FindPlayer first,
                ' as btnClear does. For CurrentTop 11 and row 3 this clears Salary(13).
                Salary(CurrentTop + CurrentPlayer - 1) = 0
        End Select

        ' Repaints so a cleared salary shows at once. The total is not updated here; btnClear
        ' calls RefreshSalary afterwards.
        ShowSalary()
    End Sub

    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click
        Calculator(0)
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        Calculator(1)
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        Calculator(2)
    End Sub

    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        Calculator(3)
    End Sub

    Private Sub btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4.Click
        Calculator(4)
    End Sub

    Private Sub btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        Calculator(5)
    End Sub

    Private Sub btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn6.Click
        Calculator(6)
    End Sub

    Private Sub btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn7.Click
        Calculator(7)
    End Sub

    Private Sub btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8.Click
        Calculator(8)
    End Sub

    Private Sub btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn9.Click
        Calculator(9)
    End Sub

    ''' <summary>
    ''' Applies txtAdd to the selected row, stores the result in Salary, then clears the entry and
    ''' moves the selection to the next row.
    ''' </summary>
    Private Sub btnEquals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquals.Click

        Dim OldSalary As String

        FindPlayer()

        ' Entries longer than three characters after trimming are refused before anything changes.
        If Len(Trim(txtAdd.Text)) > 3 Then
            MsgBox("Maximum player salaries are limited to 9999 K")
            Exit Sub
        End If

        ' Each case is the same except for the text box. The array slot for a row is CurrentTop +
        ' CurrentPlayer - 1.
        Select Case CurrentPlayer
            Case 1
                OldSalary = txtSalary1.Text
                If OpType = "add" Then
                    txtSalary1.Text = Str(Val(txtSalary1.Text) + Val(txtAdd.Text))
                Else
                    txtSalary1.Text = Str(Val(txtAdd.Text))
                End If
                ' Example: CurrentTop 11, row 1 showing "120", OpType "add" and txtAdd "35" gives
                ' Str(155), which is " 155", stored in Salary(11) with its leading space.
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary1.Text
                ' Trim removes the leading space from Str before the length test. When the result
                ' has more than three characters, the array slot is restored to the text saved in
                ' OldSalary and the entry and selection are left as they are.
                If Len(Trim(txtSalary1.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary1.Text = CStr(Val(txtSalary1.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 2
                OldSalary = txtSalary2.Text
                If OpType = "add" Then
                    txtSalary2.Text = Str(Val(txtSalary2.Text) + Val(txtAdd.Text))
                Else
                    txtSalary2.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary2.Text
                If Len(Trim(txtSalary2.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary2.Text = CStr(Val(txtSalary2.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 3

                OldSalary = txtSalary3.Text
                If OpType = "add" Then
                    txtSalary3.Text = Str(Val(txtSalary3.Text) + Val(txtAdd.Text))
                Else
                    txtSalary3.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary3.Text
                If Len(Trim(txtSalary3.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary3.Text = CStr(Val(txtSalary3.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 4
                OldSalary = txtSalary4.Text
                If OpType = "add" Then
                    txtSalary4.Text = Str(Val(txtSalary4.Text) + Val(txtAdd.Text))
                Else
                    txtSalary4.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary4.Text
                If Len(Trim(txtSalary4.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary4.Text = CStr(Val(txtSalary4.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 5
                OldSalary = txtSalary5.Text
                If OpType = "add" Then
                    txtSalary5.Text = Str(Val(txtSalary5.Text) + Val(txtAdd.Text))
                Else
                    txtSalary5.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary5.Text
                If Len(Trim(txtSalary5.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary5.Text = CStr(Val(txtSalary5.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 6
                OldSalary = txtSalary6.Text
                If OpType = "add" Then
                    txtSalary6.Text = Str(Val(txtSalary6.Text) + Val(txtAdd.Text))
                Else
                    txtSalary6.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary6.Text
                If Len(Trim(txtSalary6.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary6.Text = CStr(Val(txtSalary6.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 7
                OldSalary = txtSalary7.Text
                If OpType = "add" Then
                    txtSalary7.Text = Str(Val(txtSalary7.Text) + Val(txtAdd.Text))
                Else
                    txtSalary7.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary7.Text
                If Len(Trim(txtSalary7.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary7.Text = CStr(Val(txtSalary7.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 8
                OldSalary = txtSalary8.Text
                If OpType = "add" Then
                    txtSalary8.Text = Str(Val(txtSalary8.Text) + Val(txtAdd.Text))
                Else
                    txtSalary8.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary8.Text
                If Len(Trim(txtSalary8.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary8.Text = CStr(Val(txtSalary8.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 9
                OldSalary = txtSalary9.Text
                If OpType = "add" Then
                    txtSalary9.Text = Str(Val(txtSalary9.Text) + Val(txtAdd.Text))
                Else
                    txtSalary9.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary9.Text
                If Len(Trim(txtSalary9.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary9.Text = CStr(Val(txtSalary9.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

            Case 10
                OldSalary = txtSalary10.Text
                If OpType = "add" Then
                    txtSalary10.Text = Str(Val(txtSalary10.Text) + Val(txtAdd.Text))
                Else
                    txtSalary10.Text = Str(Val(txtAdd.Text))
                End If
                Salary(CurrentTop + CurrentPlayer - 1) = txtSalary10.Text
                If Len(Trim(txtSalary10.Text)) > 3 Then
                    MsgBox("Maximum player salaries are limited to 9999 K")
                    txtSalary10.Text = CStr(Val(txtSalary10.Text) - Val(txtAdd.Text))
                    Salary(CurrentTop + CurrentPlayer - 1) = OldSalary
                    Exit Sub
                End If

        End Select

        ' Resets the entry and switches back to replace mode, so the next salary is a replacement
        ' unless an add button is pressed again.
        AddToSalary = 0
        txtAdd.Text = ""
        OpType = ""

        ' After row 10 the window pages down ten slots and selection returns to row 1, so a full
        ' screen can be entered without touching the scroll bar.
        If CurrentPlayer = 10 Then
            CurrentTop = CurrentTop + 10
            ShowSalary()
            rdo1.Checked = True
        Else
            ' On any other row the next radio button is selected, which FindPlayer reads on the
            ' next press.
            Select Case CurrentPlayer
                Case 1
                    rdo2.Checked = True
                Case 2
                    rdo3.Checked = True
                Case 3
                    rdo4.Checked = True
                Case 4
                    rdo5.Checked = True
                Case 5
                    rdo6.Checked = True
                Case 6
                    rdo7.Checked = True
                Case 7
                    rdo8.Checked = True
                Case 8
                    rdo9.Checked = True
                Case 9
                    rdo10.Checked = True

            End Select

        End If

        ' Updates the total from the array, which already holds the new value.
        RefreshSalary()

    End Sub

    ''' <summary>
    ''' Recomputes the total on demand from the current array contents.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RefreshSalary()
    End Sub

    ''' <summary>
    ''' Copies every occupied slot's Salary value into the chosen salary field of that player's
    ''' record and writes the record back in place.
    ''' </summary>
    Public Sub SaveSalaries()


        Dim i As Short

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        For i = 1 To 100


            ' Empty slots are skipped, so their array values, if any, are not written anywhere.
            If Team.Players(i) Then
                FileGet(PlayerNum, Player, Team.Players(i))

                ' With LeagueCurrentRecord outside 1 to 5 no field changes and the record is
                ' written back unchanged.
                Select Case LeagueCurrentRecord
                    Case 1
                        Player.Salary1 = Salary(i)
                    Case 2
                        Player.Salary2 = Salary(i)
                    Case 3
                        Player.Salary3 = Salary(i)
                    Case 4
                        Player.Salary4 = Salary(i)
                    Case 5
                        Player.Salary5 = Salary(i)
                End Select

                ' Writes to the same record number it was read from, so only the salary field
                ' changes.
                FilePut(PlayerNum, Player, Team.Players(i))

            End If
        Next

        ' The wait cursor only covers this loop and is reset here even though no error handling is
        ' present.
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Only sets the mode, and the add happens on the next equals press using whatever digits are
    ''' in txtAdd.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpType = "add"
    End Sub

    ''' <summary>
    ''' Adds 5 to the selected row at once by filling txtAdd and running the equals handler, which
    ''' also moves the selection down.
    ''' </summary>
    Private Sub btnAdd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd5.Click
        OpType = "add"
        txtAdd.Text = "5"
        btnEquals.PerformClick()
    End Sub

    ''' <summary>
    ''' Same shortcut as btnAdd5 with 50, subject to the same three-character limit on the result.
    ''' </summary>
    Private Sub btnAdd50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd50.Click
        OpType = "add"
        txtAdd.Text = "50"
        btnEquals.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the chosen salary field to "0" for every player on this team in the file, then clears
    ''' the array and screen.
    ''' </summary>
    Private Sub mnuSalaryZeroTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalaryZeroTeam.Click
        Dim i As Short

        'Me makes sure I reset the team properly
        'in case I recently did a trade

        FileGet(TeamNum, Team, TeamCurrentRecord)

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Slots are taken from the team record just reread, not from what the form loaded, so a
        ' changed roster is followed.
        For i = 1 To 100

            If Team.Players(i) Then

                FileGet(PlayerNum, Player, Team.Players(i))

                Select Case LeagueCurrentRecord
                    Case 1
                        Player.Salary1 = "0"
                    Case 2
                        Player.Salary2 = "0"
                    Case 3
                        Player.Salary3 = "0"
                    Case 4
                        Player.Salary4 = "0"
                    Case 5
                        Player.Salary5 = "0"
                End Select

                FilePut(PlayerNum, Player, Team.Players(i))

            End If
        Next

        ' All 100 slots are zeroed, matching the file for every occupied slot.
        For i = 1 To 100
            Salary(i) = 0
        Next

        ' Repaints and retotals so the screen and the total show 0 without reloading the form.
        ShowSalary()
        RefreshSalary()

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets the chosen salary field to "0" in every player record from 1 to PlayerLastRecord,
    ''' whatever team each player is on.
    ''' </summary>
    Private Sub mnuSalaryZeroAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalaryZeroAll.Click

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim i As Short

        ' Walks record numbers directly rather than Team.Players, so players on other teams and on
        ' no team are also cleared.
        For i = 1 To PlayerLastRecord

            FileGet(PlayerNum, Player, i)

            Select Case LeagueCurrentRecord
                Case 1
                    Player.Salary1 = "0"
                Case 2
                    Player.Salary2 = "0"
                Case 3
                    Player.Salary3 = "0"
                Case 4
                    Player.Salary4 = "0"
                Case 5
                    Player.Salary5 = "0"
            End Select

            ' Each record is written back to the number it was read from, so only the salary field
            ' changes.
            FilePut(PlayerNum, Player, i)
        Next

        ' The form shows only this team, so clearing its array is enough to match the file after
        ' the loop.
        For i = 1 To 100
            Salary(i) = 0
        Next

        ShowSalary()
        RefreshSalary()

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub
End Class
