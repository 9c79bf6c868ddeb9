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
        txtSalary.Text = Trim(Choose(LeagueCurrentRecord, Player.Salary1, Player.Salary2, Player.Salary3, Player.Salary4, Player.Salary5))
        txtKR.Text = Trim(Player.KRRating)
        txtPR.Text = Trim(Player.PRRating)
        txtKC.Text = Trim(Player.KCRating)
        txtPC.Text = Trim(Player.PCRating)
        grdRatings.Rows.Clear()
        For i = 0 To 12
            grdRatings.Columns.Add("col" & i, CStr(i))
        Next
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
        Return Choose(Column + 1, Player.RatingA, Player.RatingB, Player.RatingC, Player.RatingD, Player.RatingE, Player.RatingX)
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Column As Short
        Dim i As Short
        Player.FirstName = txtFirstName.Text
        Player.LastName = txtLastName.Text
        Player.Nickname = txtNickname.Text
        Player.Position1 = txtPosition1.Text
        Player.Position2 = txtPosition2.Text
        Player.Position3 = txtPosition3.Text
        Player.Age = txtAge.Text
        Player.Injury = txtInjury.Text
        Player.Uniform = txtUniform.Text
        Select Case LeagueCurrentRecord
            Case 1
                Player.Salary1 = txtSalary.Text
            Case 2
                Player.Salary2 = txtSalary.Text
            Case 3
                Player.Salary3 = txtSalary.Text
            Case 4
                Player.Salary4 = txtSalary.Text
            Case 5
                Player.Salary5 = txtSalary.Text
        End Select
        Player.KRRating = txtKR.Text
        Player.PRRating = txtPR.Text
        Player.KCRating = txtKC.Text
        Player.PCRating = txtPC.Text
        For Column = 0 To 5
            Dim Rating() As Short = Ratings(Column)
            For i = 0 To 12
                Rating(i) = Val(grdRatings.Rows(Column).Cells(i).Value)
            Next
        Next
        FilePut(PlayerNum, Player, PlayerCurrentRecord)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
