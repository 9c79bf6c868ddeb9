Option Strict Off
Option Explicit On
''' <summary>
''' Edits the player record PlayerCurrentRecord of the player file; Save writes it back.
''' </summary>
Public Class frmPlayerEditor

    Private Sub frmPlayerEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Column As Short
        Dim i As Short
        ' A plain FileGet sizes the arrays as the record holds them, so FilePut can write it back.
        FileGet(PlayerNum, Player, PlayerCurrentRecord)
        txtFirstName.Text = Trim(Player.FirstName)
        txtLastName.Text = Trim(Player.LastName)
        txtNickname.Text = Trim(Player.Nickname)
        txtPosition1.Text = Trim(Player.Position1)
        txtPosition2.Text = Trim(Player.Position2)
        txtPosition3.Text = Trim(Player.Position3)
        txtAge.Text = Trim(Player.Age)
        txtInjury.Text = Trim(Player.Injury)
        txtUniform.Text = Trim(Player.Uniform)
        ' Only the current league's salary is shown, picked by Choose; a league outside 1 to 5
        ' shows blank.
        txtSalary.Text = Trim(Choose(LeagueCurrentRecord, Player.Salary1, Player.Salary2, Player.Salary3, Player.Salary4, Player.Salary5))
        txtKR.Text = Trim(Player.KRRating)
        txtPR.Text = Trim(Player.PRRating)
        txtKC.Text = Trim(Player.KCRating)
        txtPC.Text = Trim(Player.PCRating)
        grdRatings.Rows.Clear()
        ' Thirteen columns are added, named col0 to col12 with headers 0 to 12.
        For i = 0 To 12
            grdRatings.Columns.Add("col" & i, CStr(i))
        Next
        ' Six rows in the order A to X; Mid takes the letter for row Column, so 0 gives "A" and 5
        ' gives "X".
        For Column = 0 To 5
            Dim Rating() As Short = Ratings(Column)
            grdRatings.Rows.Add()
            grdRatings.Rows(Column).HeaderCell.Value = Mid("ABCDEX", Column + 1, 1)
            For i = 0 To 12
                grdRatings.Rows(Column).Cells(i).Value = Rating(i)
            Next
        Next
    End Sub

    Private Function Ratings(ByVal Column As Short) As Short()
        ' Choose is 1-based, hence Column + 1. Arrays are reference types, so the returned array
        ' is Player's own, and writing into it changes Player.
        Return Choose(Column + 1, Player.RatingA, Player.RatingB, Player.RatingC, Player.RatingD, Player.RatingE, Player.RatingX)
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Column As Short
        Dim i As Short
        ' LSet pads or cuts the text to the field's fixed width: "Smith" becomes 20 characters
        ' with 15 trailing spaces.
        Player.FirstName = LSet(txtFirstName.Text, 20)
        Player.LastName = LSet(txtLastName.Text, 20)
        Player.Nickname = LSet(txtNickname.Text, 20)
        Player.Position1 = LSet(txtPosition1.Text, 3)
        Player.Position2 = LSet(txtPosition2.Text, 3)
        Player.Position3 = LSet(txtPosition3.Text, 3)
        Player.Age = LSet(txtAge.Text, 2)
        Player.Injury = LSet(txtInjury.Text, 2)
        Player.Uniform = LSet(txtUniform.Text, 2)
        ' Only the current league's salary slot is changed; the other leagues keep theirs.
        Select Case LeagueCurrentRecord
            Case 1
                Player.Salary1 = LSet(txtSalary.Text, 4)
            Case 2
                Player.Salary2 = LSet(txtSalary.Text, 4)
            Case 3
                Player.Salary3 = LSet(txtSalary.Text, 4)
            Case 4
                Player.Salary4 = LSet(txtSalary.Text, 4)
            Case 5
                Player.Salary5 = LSet(txtSalary.Text, 4)
        End Select
        Player.KRRating = LSet(txtKR.Text, 2)
        Player.PRRating = LSet(txtPR.Text, 2)
        Player.KCRating = LSet(txtKC.Text, 2)
        Player.PCRating = LSet(txtPC.Text, 2)
        For Column = 0 To 5
            Dim Rating() As Short = Ratings(Column)
            For i = 0 To 12
                ' Val reads the cell's leading number, so "12" gives 12, and an empty or
                ' non-numeric cell gives 0.
                Rating(i) = Val(grdRatings.Rows(Column).Cells(i).Value)
            Next
        Next
        ' The record is written to the same number it was read from; fields the screen does not
        ' show keep the values from that read.
        FilePut(PlayerNum, Player, PlayerCurrentRecord)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes without writing.
        Me.Close()
    End Sub
End Class
