Option Strict Off
Option Explicit On
''' <summary>
''' Hires or fires the computer coach of team TeamCurrentRecord: Team.Coach holds the name of a
''' coach file in FilePath\Coaches\, or is blank when no coach is hired.
''' </summary>
Public Class frmCoach

    Private Sub frmCoach_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FileGet(TeamNum, Team, TeamCurrentRecord)
        lblTeam.Text = Trim(Team.TeamName)
        lstCoaches.Items.Clear()
        If IO.Directory.Exists(FilePath & "Coaches") Then
            For Each CoachXML As String In IO.Directory.GetFiles(FilePath & "Coaches", "*.XCO")
                lstCoaches.Items.Add(IO.Path.GetFileName(CoachXML))
            Next
        End If
        lstCoaches.SelectedIndex = lstCoaches.FindStringExact(Trim(Team.Coach))
    End Sub

    Private Sub btnHire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHire.Click
        If lstCoaches.SelectedIndex < 0 Then
            MsgBox("Select a coach, first.")
            Exit Sub
        End If
        SetCoach(lstCoaches.Text)
    End Sub

    Private Sub btnFire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFire.Click
        SetCoach("")
    End Sub

    Private Sub SetCoach(ByVal CoachFile As String)
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' Padded with spaces as the files hold it, so a fired coach is no run of NULs.
        Team.Coach = LSet(CoachFile, 25)
        FilePut(TeamNum, Team, TeamCurrentRecord)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
