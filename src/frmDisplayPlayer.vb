Option Strict Off
Option Explicit On
''' <summary>
''' The player card: shows, read only, the player record PlayerCurrentRecord of the player file.
''' </summary>
Public Class frmDisplayPlayer

    Private Sub frmDisplayPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Card As String
        Dim Salary As String
        ' The card is built from a fresh read of the record, not from whatever another screen left
        ' in the shared Player.
        FileGet(PlayerNum, Player, PlayerCurrentRecord)
        ' Choose picks the salary field by league number, so league 3 shows Salary3; a league
        ' number outside 1 to 5 makes Choose return Nothing, and the card shows an empty salary.
        Salary = Choose(LeagueCurrentRecord, Player.Salary1, Player.Salary2, Player.Salary3, Player.Salary4, Player.Salary5)
        Me.Text = Trim(Player.FirstName) & " " & Trim(Player.LastName)
        Card = Trim(Player.FirstName) & " " & Trim(Player.LastName)
        ' The nickname goes in parentheses only when it is not blank after trimming.
        If Trim(Player.Nickname) <> "" Then Card = Card & " (" & Trim(Player.Nickname) & ")"
        Card = Card & vbCrLf & "Position: " & Trim(Player.Position1) & " " & Trim(Player.Position2) & " " & Trim(Player.Position3)
        Card = Card & vbCrLf & "Age: " & Trim(Player.Age) & "   Injury: " & Trim(Player.Injury) & "   Uniform: " & Trim(Player.Uniform)
        Card = Card & vbCrLf & "Salary: " & Trim(Salary) & vbCrLf & vbCrLf
        ' The six rating columns come one per line, in the order A, B, C, D, E, X.
        Card = Card & RatingLine("A", Player.RatingA) & RatingLine("B", Player.RatingB) & RatingLine("C", Player.RatingC)
        Card = Card & RatingLine("D", Player.RatingD) & RatingLine("E", Player.RatingE) & RatingLine("X", Player.RatingX)
        ' Each return rating is followed directly by its letter, with no space between them.
        Card = Card & vbCrLf & "KR " & Trim(Player.KRRating) & Trim(Player.KRLetter) & "  PR " & Trim(Player.PRRating) & Trim(Player.PRLetter)
        Card = Card & "  KC " & Trim(Player.KCRating) & Trim(Player.KCLetter) & "  PC " & Trim(Player.PCRating) & Trim(Player.PCLetter)
        txtCard.Text = Card
    End Sub

    ''' <summary>
    ''' One rating column: the rating itself, then the twelve results of the column.
    ''' </summary>
    Private Function RatingLine(ByVal Column As String, ByVal Rating() As Short) As String
        Dim Line As String = Column & ":"
        Dim i As Short
        ' Indexes 0 to 12 give thirteen values: element 0 is the rating and 1 to 12 are the
        ' column's results, so each array must hold at least thirteen elements.
        For i = 0 To 12
            Line = Line & " " & Rating(i)
        Next
        ' Each line ends in vbCrLf, so the callers can simply join the lines.
        Return Line & vbCrLf
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Closing writes nothing back, because the card is read only.
        Me.Close()
    End Sub
End Class
