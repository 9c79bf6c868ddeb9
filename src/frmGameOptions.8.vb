Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml

Partial Public Class frmGameOptions
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub CreateNode(ByVal xName As String, ByVal xInfo As String, ByVal writer As XmlTextWriter)

        ' WriteString escapes markup characters in xInfo, so the value is stored as text.
        writer.WriteStartElement(xName)
        writer.WriteString(xInfo)
        writer.WriteEndElement()
    End Sub
    ''' <summary>
    ''' This must be called while a start element is open and before any content has been written to
    ''' it, or XmlTextWriter will reject the attribute.
    ''' </summary>
    Private Sub CreateAttribute(ByVal xName As String, ByVal xInfo As String, ByVal writer As XmlTextWriter)

        writer.WriteStartAttribute(xName)
        writer.WriteString(xInfo)
        writer.WriteEndAttribute()

    End Sub
    Function PlatoonMan(ByVal p As Short, ByVal i As Short) As Short
        ' This function accepts a variable "p" as the jersey
        ' number and returns the player's record index.
        ' The player's record number may be the jersey
        ' number or a substitute or a back-up offense or
        ' defense player. This function runs through the
        ' platoon to find the player and return the record
        ' # of that player if found.

        ' i=1 search offense, i=2 search defense
        Dim j, iReturn, iPlayer As Short

        ' Get current team's info
        If i = 1 Then
            FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.VisitTeam)
        Else
            FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.HomeTeam)
        End If

        ' Set the first to look at
        ' determine whether we have an offensive or a
        ' defensive request
        For j = (i - 1) * 100 To i * 100
            ' Loop through the index looking for a match
            iPlayer = PlayerList(j)
            ' The offense scan covers indexes 0 to 100 and the defense scan covers 100 to 200, so
            ' index 100 is in both ranges and is checked by either search. PlayerList must hold at
            ' least i * 100 + 1 entries.
            If PlayerList(j) = p Then
                ' The second condition is to correct a problem with
                ' the computer not finding a player if it's record
                ' number 0 (jersey #00).
                If j = 100 Then j = 0
                ' Save the record number.
                iReturn = j
                ' We already have a found player, get out
                Exit For
            End If
        Next j
        ' A match at index 100 is returned as record 0. A jersey that is not found also returns 0,
        ' so callers cannot tell "not found" apart from record 0.
        Return iReturn
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Save the options, and return to the main form so as to begin playing the game.
        ' Make sure that game options have been set before starting the game.
        If numKOB.Value = 0 Then

            MsgBox("You must set the penalty options before continuing.  Click on the 'Penalty Options' tab to continue.")
            Exit Sub
        End If
        ' Make sure that time options have been set before starting the game.
        If numTimeQuarter.Value < 10 Then
            MsgBox("You must set the time options before continuing.  Click on the 'Time Options' tab to continue.")
            Exit Sub
        End If

        If TypeOfGame = "" Then
            ' Player clicks OK BEFORE selecting game options to save - used in case user cancels
            ' while in the process of selecting game options and decides to PLAY instead.
            Close()
            Exit Sub
        End If
        ' Get the users IP address if playing on the Internet
        If (TypeOfGame = "INTERNETNEW" Or TypeOfGame = "INTERNETRESUME") Then
            ipJoin = txtIPAddress.Text
            ' The host address is read from the text box, which cboIPAddress fills when the user
            ' picks an entry. It can also hold text typed by hand.
            If ipJoin = "" Then
                MsgBox("In order to play an internet game, you must specify the IP Address you wish to host the game on from the IP Address drop-down list.")
                Exit Sub
            End If
        End If
        ' Save the options being selected, unless we are resuming an Internet game.
        If TypeOfGame <> "INTERNETRESUME" Then

            Cursor = Cursors.WaitCursor

            ' Assures that we save the options for bothe teams.
            GameOptionCurrent = GlobalBritero.HomeTeam
            ' Save the options for game
            SaveOptions()

            ' Create the stats (.csv) file for this game
            CreateStatsFile()

            Cursor = Cursors.Default

        End If
        ' Dismiss form.
        Close()

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        Select Case TabControl1.SelectedIndex
            Case 0

            Case 1

        End Select

    End Sub
    Private Sub rdoVCoachExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVCoachExport.CheckedChanged
        If rdoVCoachExport.Checked Then
            ' start this dude up for an existing coach file"
            OpenFileDialog1.Filter = "4th Street Football Coach Files|*.XCO"
            'Go to the proper path for coach files.
            OpenFileDialog1.InitialDirectory = FilePath & "Coaches"
            ' *.XCO marks a coach that is chosen but not yet loaded. The handlers below test for
            ' it to stop early.
            VCoachFile = "*.XCO"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                VCoachFile = OpenFileDialog1.FileName
            Else
                ' Checking Human makes rdoVCoachHuman_CheckedChanged set VCoachFile to HUMAN,
                ' replacing the *.XCO marker set above.
                rdoVCoachHuman.Checked = True
                Exit Sub
            End If
            ' load the coach file after verifying that it is the
            ' correct coach file for this team.
            Try
                xmlVCoach.Load(VCoachFile)
                ' The names are trimmed, but the comparison is still case-sensitive.
                If VisitTeamName.Trim <> xmlVCoach.SelectSingleNode("/COACHDATA/TEAMNAME").InnerText.Trim Then
                    ' The coach is for the wrong team.
                    ' Don't worry about case mis-match here, just pure spelling difference.
                    ' It is possible that one designed a different system that works for both teams.
                    MsgBox("This coach was not designed specifically for " & VisitTeamName & ".")
                    VCoachFile = "HUMAN"
                    rdoVCoachHuman.Checked = True
                    Exit Sub

                End If
            Catch ex As Exception
                MsgBox("Unable to open " & VCoachFile)
                rdoVCoachExport.Checked = False
                VCoachFile = "*.XCO"
            End Try
            ' My return incovation routine.
            If VCoachFile = "*.XCO" Then Exit Sub
            txtVCoach.Text = VCoachFile

        End If
    End Sub
    Private Sub rdoHCoachExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHCoachExport.CheckedChanged
        If rdoHCoachExport.Checked Then
            ' start this dude up for an existing coach file"
            OpenFileDialog1.Filter = "4th Street Football Coach Files|*.XCO"
            'Go to the proper path for coach files.
            OpenFileDialog1.InitialDirectory = FilePath & "Coaches"
            HCoachFile = "*.XCO"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then


                HCoachFile = OpenFileDialog1.FileName
            Else
                rdoHCoachHuman.Checked = True
                Exit Sub

            End If
            ' load the coach file after verifying that it is the
            ' correct coach file for this team.
            Try
                xmlHCoach.Load(HCoachFile)
                ' SelectSingleNode returns Nothing when the file has no /COACHDATA/TEAMNAME node.
                ' The Catch below then reports the file as unable to open.
                If HomeTeamName.Trim <> xmlHCoach.SelectSingleNode("/COACHDATA/TEAMNAME").InnerText.Trim Then
                    ' The coach is for the wrong team.
                    ' Don't worry about case mis-match here, just pure spelling difference.
                    ' It is possible that one designed a different system that works for both teams.
                    MsgBox("This coach was not designed specifically for " & HomeTeamName & ".")
                    HCoachFile = "HUMAN"
                    rdoHCoachHuman.Checked = True
                    Exit Sub

                End If
            Catch ex As Exception
                MsgBox("Unable to open " & HCoachFile)
                ' Unlike the wrong-team path, no other coach button is checked here, so HCoachFile
                ' keeps the *.XCO marker and the text box is left unchanged.
                rdoHCoachExport.Checked = False
                HCoachFile = "*.XCO"
            End Try


            ' My return incovation routine.
            If HCoachFile = "*.XCO" Then Exit Sub
            txtHCoach.Text = HCoachFile

        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged fires when this button is cleared as well as when it is checked, so this
    ''' handler returns early unless the button is checked.
    ''' </summary>
    Private Sub rdoVCoachPre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVCoachPre.CheckedChanged
        If Not rdoVCoachPre.Checked Then Exit Sub
        ' Read visiting coaches file.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.VisitTeam)
        ' The coach file name comes from the visiting team's record. It is trimmed before being
        ' joined to the Coaches folder.
        VCoachFile = FilePath & "Coaches\" & TeamBritero.Team.Coach.Trim
        Try
            xmlVCoach.Load(VCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & VCoachFile)
            rdoVCoachExport.Checked = False
            VCoachFile = "*.XCO"
            ' Checking Human runs rdoVCoachHuman_CheckedChanged, which replaces the *.XCO marker
            ' with HUMAN. That only happens if Human was not already checked.
            rdoVCoachHuman.Checked = True
        End Try
        If VCoachFile = "*.XCO" Then Exit Sub


    End Sub
    Private Sub rdoHCoachPre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHCoachPre.CheckedChanged
        If Not rdoHCoachPre.Checked Then Exit Sub
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, GlobalBritero.HomeTeam)
        HCoachFile = FilePath & "Coaches\" & TeamBritero.Team.Coach.Trim
        Try
            xmlHCoach.Load(HCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & HCoachFile)
            rdoHCoachExport.Checked = False
            HCoachFile = "*.XCO"
            rdoHCoachHuman.Checked = True
        End Try
        If HCoachFile = "*.XCO" Then Exit Sub


    End Sub
    ' This subroutine sets up the coach file for Bud.
    Private Sub rdoVCoachBud_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVCoachBud.CheckedChanged
        ' start this dude up for an existing coach file"
        VCoachFile = Application.StartupPath & "\HOFBud.XCO"
        Try
            xmlVCoach.Load(VCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & VCoachFile)
            rdoVCoachExport.Checked = False
            VCoachFile = "*.XCO"
            rdoVCoachHuman.Checked = True
        End Try
        If VCoachFile = "*.XCO" Then Exit Sub


    End Sub
    Private Sub rdoHCoachHuman_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHCoachHuman.CheckedChanged
        ' Set up coach name as "Human."
        HCoachFile = "HUMAN"
    End Sub
    ' This sub sets up the coach file for Bud.
    Private Sub rdoHCoachBud_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHCoachBud.CheckedChanged

        ' start this dude up for an existing coach file"
        HCoachFile = Application.StartupPath & "\HOFBud.XCO"

        Try
            xmlHCoach.Load(HCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & HCoachFile)
            rdoHCoachExport.Checked = False
            HCoachFile = "*.XCO"
            rdoHCoachHuman.Checked = True
            ' My return incovation routine.

        End Try
        If HCoachFile = "*.XCO" Then Exit Sub

    End Sub
    Private Sub rdoVCoachHuman_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVCoachHuman.CheckedChanged

        VCoachFile = "HUMAN"

    End Sub
    Private Sub rdoVCoachJohn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVCoachJohn.CheckedChanged

        ' start this dude up for an existing coach file"
        VCoachFile = Application.StartupPath & "\HOFJohn.XCO"

        Try
            xmlVCoach.Load(VCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & VCoachFile)
            rdoVCoachExport.Checked = False
            VCoachFile = "*.XCO"
            rdoVCoachHuman.Checked = True
            ' My return incovation routine.

        End Try
        If VCoachFile = "*.XCO" Then Exit Sub

    End Sub
    Private Sub rdoHCoachJohn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHCoachJohn.CheckedChanged

        ' start this dude up for an existing coach file"
        HCoachFile = Application.StartupPath & "\HOFJohn.XCO"

        Try
            xmlHCoach.Load(HCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & HCoachFile)
            rdoHCoachExport.Checked = False
            HCoachFile = "*.XCO"
            rdoHCoachHuman.Checked = True
            ' My return incovation routine.

        End Try
        If HCoachFile = "*.XCO" Then Exit Sub

    End Sub
    Private Sub rdoHCoachChuck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHCoachChuck.CheckedChanged
        ' start this dude up for an existing coach file"
        HCoachFile = Application.StartupPath & "\HOFChuck.XCO"

        Try
            xmlHCoach.Load(HCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & HCoachFile)
            rdoHCoachExport.Checked = False
            HCoachFile = "*.XCO"
            rdoHCoachHuman.Checked = True
            ' My return incovation routine.

        End Try
        If HCoachFile = "*.XCO" Then Exit Sub

    End Sub
    Private Sub rdoHCoachTom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHCoachTom.CheckedChanged
        ' start this dude up for an existing coach file"
        HCoachFile = Application.StartupPath & "\HOFTom.XCO"

        Try
            xmlHCoach.Load(HCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & HCoachFile)
            rdoHCoachExport.Checked = False
            HCoachFile = "*.XCO"
            rdoHCoachHuman.Checked = True
            ' My return incovation routine.

        End Try
        If HCoachFile = "*.XCO" Then Exit Sub

    End Sub
    Private Sub rdoVCoachChuck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVCoachChuck.CheckedChanged

        ' start this dude up for an existing coach file"
        VCoachFile = Application.StartupPath & "\HOFChuck.XCO"

        Try
            xmlVCoach.Load(VCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & VCoachFile)
            rdoVCoachExport.Checked = False
            VCoachFile = "*.XCO"
            rdoVCoachHuman.Checked = True
            ' My return incovation routine.

        End Try
        If VCoachFile = "*.XCO" Then Exit Sub

    End Sub
    Private Sub rdoVCoachTom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVCoachTom.CheckedChanged

        ' start this dude up for an existing coach file"
        VCoachFile = Application.StartupPath & "\HOFTom.XCO"

        Try
            xmlVCoach.Load(VCoachFile)
        Catch ex As Exception
            MsgBox("Unable to open " & VCoachFile)
            rdoVCoachExport.Checked = False
            VCoachFile = "*.XCO"
            rdoVCoachHuman.Checked = True
            ' My return incovation routine.

        End Try
        If VCoachFile = "*.XCO" Then Exit Sub

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' CANCEL tells the caller that no game should start.
        TypeOfGame = "CANCEL"
        Close()
    End Sub

    Private Sub trkRunIndex_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkRunIndex.Scroll

        ' The label mirrors the track bar so the user can see the chosen number.
        lblRunIndex.Text = trkRunIndex.Value

    End Sub

    Private Sub trkFGIndex_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkFGIndex.Scroll

        lblFGIndex.Text = trkFGIndex.Value

    End Sub

    ''' <summary>
    ''' Returns x1, the trimmed value, x2 and a line break. For example, " Bears " with "&lt;T&gt;"
    ''' and "&lt;/T&gt;" gives "&lt;T&gt;Bears&lt;/T&gt;" followed by CRLF. A value that is empty or
    ''' starts with Chr(0) is treated as blank, so only x1 and x2 are written.
    ''' </summary>
    Private Function Trimmer(ByVal s As String, ByVal x1 As String, ByVal x2 As String) As String
        If Len(s) >= 1 Then
            If Asc(Mid(s, 1, 1)) <> 0 Then
                Trimmer = x1 & s.Trim & x2 & vbCrLf
            Else
                Trimmer = x1 & x2 & vbCrLf
            End If
        Else
            Trimmer = x1 & x2 & vbCrLf
        End If
    End Function

    Private Sub cboIPAddress_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboIPAddress.SelectedIndexChanged

        ' btnOK reads the host address from the text box, not from this list.
        txtIPAddress.Text = cboIPAddress.SelectedItem

    End Sub

    ''' <summary>
    ''' This saves the options without closing the form and without creating a stats file.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' save the options when saved by the button - don't close the form
        SaveOptions()

    End Sub

    Private Sub cboSwitch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSwitch.SelectedIndexChanged

        ' SelectedIndex is -1 when the selection is cleared, and there is no record to show then.
        If cboSwitch.SelectedIndex < 0 Then
            Exit Sub
        End If
        ' User selected a new player or team for editing
        GameOptionCurrent = cboSwitch.SelectedIndex + 1
        ShowOptions()

    End Sub

    Private Sub btnTransfer_Click(sender As Object, e As EventArgs) Handles btnTransfer.Click

        Cursor = Cursors.WaitCursor
        Dim i As Short

        ' This reads the options record currently being edited, then copies it over the record of
        ' each checked team.
        FileGet(GameOptionNum, GameOption, GameOptionCurrent)
        ProgressBar1.Maximum = lstTeams.Items.Count - 1
        For i = 0 To lstTeams.Items.Count - 1
            ProgressBar1.Value = i
            If lstTeams.GetItemChecked(i) Then
                ' List positions are zero-based but records are one-based, so list entry 0 is
                ' written to record 1.
                FilePut(GameOptionNum, GameOption, i + 1)
            End If
        Next
        ProgressBar1.Value = 0
        Cursor = Cursors.Default

    End Sub

    Private Sub tbBtnExit_Click(sender As Object, e As EventArgs) Handles tbBtnExit.Click
        TypeOfGame = "CANCEL"
        Close()
    End Sub

    Private Sub tbBtnOpenField_Click(sender As Object, e As EventArgs) Handles tbBtnOpenField.Click
        ' Set the path to get the field additions, spelt with this system's path separator so that
        ' the file name the dialog returns opens with Image.FromFile
        OpenFileDialog1.InitialDirectory = (Application.StartupPath & "\Bitmaps\Gifs").Replace("\", IO.Path.DirectorySeparatorChar)
        OpenFileDialog1.Filter = "PNG Files|*.PNG|BitMap Files|*.BMP|JPG Files|*.JPG|GIF Files|*.GIF"
        ' User selects a field
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Load the field picture user selected
            Try
                ' Image.FromFile keeps the file open for as long as the image is in use.
                Dim newImage As Image = Image.FromFile(OpenFileDialog1.FileName)
                Dim oldImage As Image = picField.Image
                picField.Image = newImage
                If oldImage IsNot Nothing Then oldImage.Dispose()
                ' The Tag keeps only the part of the path after the Bitmaps\Gifs folder. For
                ' example, with a startup path of C:\FB the prefix is 19 characters, so
                ' C:\FB\Bitmaps\Gifs\Grass.png gives Grass.png. The cut is made by length alone,
                ' so a file from another folder gives a cut-off full path instead.
                picField.Tag = Trim(Mid(OpenFileDialog1.FileName, Len(Application.StartupPath & "\Bitmaps\Gifs\") + 1, Len(OpenFileDialog1.FileName)))
            Catch ex As Exception
                MsgBox("Unable to load file.")
            End Try
        End If

    End Sub

    Private Sub tbBtnSelectAll_Click(sender As Object, e As EventArgs) Handles tbBtnSelectAll.Click
        Dim i As Short
        For i = 1 To lstTeams.Items.Count
            ' Blank entries are skipped so that empty team slots are not selected for the
            ' transfer.
            If lstTeams.Items(i - 1) <> "" Then
                lstTeams.SetItemChecked(i - 1, True)
            End If
        Next
    End Sub

    Private Sub tbBtnSelectNone_Click(sender As Object, e As EventArgs) Handles tbBtnSelectNone.Click
        Dim i As Short
        For i = 1 To lstTeams.Items.Count
            lstTeams.SetItemChecked(i - 1, False)
        Next
    End Sub
End Class
