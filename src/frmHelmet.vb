Option Strict Off
Option Explicit On
''' <summary>
''' Picks the helmet picture of team TeamCurrentRecord from the image files in FilePath; OK stores
''' the file's name in Team.Helmet and writes the team record.
''' </summary>
Public Class frmHelmet

    Private Sub frmHelmet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The team is read from the file so the name and the stored helmet are current.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        lblTeam.Text = Trim(Team.TeamName)
        lstHelmets.Items.Clear()
        ' Only files directly in the season folder are listed; the extension is uppercased, so
        ' ".png" matches too.
        For Each Picture As String In IO.Directory.GetFiles(FilePath)
            Select Case UCase(IO.Path.GetExtension(Picture))
                Case ".BMP", ".GIF", ".JPG", ".PNG"
                    lstHelmets.Items.Add(IO.Path.GetFileName(Picture))
            End Select
        Next
        ' FindStringExact returns -1 for a blank or unlisted helmet, which leaves nothing
        ' selected.
        lstHelmets.SelectedIndex = lstHelmets.FindStringExact(Trim(Team.Helmet))
    End Sub

    Private Sub lstHelmets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstHelmets.SelectedIndexChanged
        If lstHelmets.SelectedIndex < 0 Then Exit Sub
        Try
            ' The backslashes are turned into the platform separator. A file that fails to load
            ' shows an empty picture instead of an error.
            picHelmet.Image = Image.FromFile(IO.Path.Combine(FilePath.Replace("\", IO.Path.DirectorySeparatorChar), lstHelmets.Text))
        Catch
            picHelmet.Image = Nothing
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstHelmets.SelectedIndex < 0 Then
            MsgBox("Select a helmet, first.")
            Exit Sub
        End If
        ' The record is read again so that only Helmet changes from the stored copy.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        Team.Helmet = lstHelmets.Text
        FilePut(TeamNum, Team, TeamCurrentRecord)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes without writing.
        Me.Close()
    End Sub
End Class
