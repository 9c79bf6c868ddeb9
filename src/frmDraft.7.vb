' Finds a player by last name in the record file read with FileGet, sets StartPlayerList to that
' record and calls ShowPlayers to redraw the list from there.
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        If Len(Trim(txtSearch.Text)) < 2 Then
            txtSearch.Text = "Input at least 2 characters."
            Exit Sub
        End If

        Dim Letter As Short
        Dim i As Short

        ' For a first letter A to Z, its alphabet position (for example "S" is 83 - 64 = 19) is
        ' looked up in AlphaOrder to get a starting record.
        If Asc(Mid$(UCase(txtSearch.Text), 1, 1)) >= 65 And Asc(Mid$(UCase(txtSearch.Text), 1, 1)) <= 90 Then
            Letter = Asc(Mid$(UCase(txtSearch.Text), 1, 1)) - 64
            Letter = AlphaOrder(Letter)
        Else
            Letter = 1
        End If

        ' A start record that is out of range falls back to record 1.
        If Letter <= 0 Or Letter > PlayerLastRecord Then Letter = 1

        ' Sized for two passes: the first pass reaches PlayerLastRecord, and the second pass adds
        ' up to PlayerLastRecord more.
        ProgressBar1.Maximum = PlayerLastRecord * 2 + 1

        Dim SearchLastName As String
        SearchLastName = Trim(UCase(txtSearch.Text))

        Dim found As Boolean
        found = False

        ' The exact-match pass starts at the letter's record, so records before it are never
        ' checked here.
        For i = Letter To PlayerLastRecord
            ProgressBar1.Value = i
            FileGet(PlayerNum, Player, i)
            If SearchLastName = UCase(Trim(Player.LastName)) Then
                found = True
                Exit For
            End If
        Next

        If found Then
            StartPlayerList = i
        Else
            ' With no exact match, the first record whose name shares the first two letters is
            ' used; if none matches, StartPlayerList keeps its old value.
            For i = 1 To PlayerLastRecord
                ProgressBar1.Value = PlayerLastRecord + i
                FileGet(PlayerNum, Player, i)
                If Mid(SearchLastName, 1, 2) = Mid(UCase(Trim(Player.LastName)), 1, 2) Then
                    StartPlayerList = i
                    Exit For
                End If
            Next
        End If

        ProgressBar1.Value = 0
        ShowPlayers()

        txtSearch.SelectAll()
        txtSearch.Text = ""
        txtSearch.Focus()

    End Sub

    Private Sub txtSearch_KeyPress(ByVal keyASCII As Integer)
        MsgBox(keyASCII)
        Select Case keyASCII
            Case 13
                MsgBox("here")
        End Select
    End Sub

End Class
