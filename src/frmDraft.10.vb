' Roster output handlers for the draft form turn one team or all 56 team records into text or
' HTML, then preview, print or save the result. Text rosters come from PrepareRosterText and HTML
' rosters from PrepareRosterHTML. Both pass data through shared state: the string txt, the loaded
' TeamBritero.Team and PlayerBritero2006.Player records, and TotalSalary. The finished text is
' always placed in txt1 first, and printing or saving reads it back from there. All building
' happens before any dialog opens, so cancelling leaves the text in txt1 but prints or writes
' nothing.
Imports System.Drawing.Printing

Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form


    Private Sub mnuPrintRosterPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintRosterPreview.Click
        Dim tx As String = ""
        ' txt is cleared before the call so no text from an earlier roster handler is left in the
        ' shared string.
        txt = ""
        tx = PrepareRosterText(TeamBritero.TeamCurrentRecord)
        txt1.Text = tx
        Try
            ' Page settings come from the form's stored PrintPageSettings and the printer from
            ' PrintDialog1, so the preview uses the same setup a later print would; StringToPrint
            ' receives the roster exactly as shown in txt1.
            PrintDocument1.DefaultPageSettings = PrintPageSettings
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            StringToPrint = txt1.Text
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
            ' Mono's preview leaves its own controller on the document; prints go to the printer again.
            PrintDocument1.PrintController = New StandardPrintController
        Catch ex As Exception
            ' Any failure in setting up or showing the preview is reported in a message box rather
            ' than raised.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub mnuPrintRostersAllGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintRostersAllGo.Click
        Dim i As Short

        Dim Result As DialogResult
        Dim tx As String

        Dim ex As Exception

        ' Team records are numbered 1 to 56, so the bar's maximum matches the loop and is full at
        ' the last team.
        ProgressBar1.Maximum = 56
        txt1.Clear()

        For i = 1 To 56
            ProgressBar1.Value = i
            ' txt is reset for each team while each returned roster is appended to txt1, so txt1
            ' ends up holding all 56 rosters back to back.
            txt = ""
            txt1.Text &= PrepareRosterText(i)
        Next

        StringToPrint = txt1.Text


        ' Nothing is printed when every team produced empty text; otherwise the print dialog picks
        ' the printer and Print runs only on OK.
        If StringToPrint <> "" Then
            Try
                PrintDocument1.DefaultPageSettings = PrintPageSettings

                PrintDocument1.DefaultPageSettings = PrintPageSettings
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                Result = PrintDialog1.ShowDialog()
                If (Result = DialogResult.OK) Then
                    PrintDocument1.Print()
                End If

            Catch ex
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' The bar is reset whether the user printed, cancelled or hit an error.
        ProgressBar1.Value = 0
    End Sub

    Private Sub mnuTextRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextRoster.Click
        Dim i, j As Short
        ' When notes are present, they are placed at the head of txt before the roster is added.
        txt = ""
        Dim FN As Short
        If txtNotes.Text.Trim <> "" Then
            txt &= "Notes: " & vbCrLf
            txt &= txtNotes.Text & vbCrLf
        End If

        ' The return value is discarded; txt1 receives the shared txt after the call, so the saved
        ' text is the notes plus whatever PrepareRosterText has left in txt.
        PrepareRosterText(TeamBritero.TeamCurrentRecord)
        txt1.Text = txt

        Dim temp As String
        If FN <> 0 Then FileClose(FN)
        FN = FreeFile()
        ' Suggested name, e.g. league record 2 and initials "ABC" give FilePath & "ROST2ABC.TXT";
        ' the user may change it in the dialog.
        temp = FilePath & "ROST" & LTrim(LeagueBritero.LeagueCurrentRecord) & Trim(TeamBritero.Team.TeamInitials) & ".TXT"
        SaveFileDialog1.FileName = temp
        SaveFileDialog1.Filter = "TXT|*.TXT"
        ' Cancelling returns before the file is opened, so nothing is written, though txt1 already
        ' shows the roster.
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        temp = SaveFileDialog1.FileName

        ' OpenMode.Output creates the file or overwrites an existing one.
        FileOpen(FN, temp, OpenMode.Output)
        Print(FN, txt1.Text)
        FileClose(FN)
    End Sub

    Private Sub mnuTextRostersAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextRostersAll.Click

        txt = ""
        Dim i, j As Short


        Dim FN As Short
        Dim FileName As String

        If txtNotes.Text.Trim <> "" Then
            txt &= "Notes: " & vbCrLf
            txt &= txtNotes.Text & vbCrLf
        End If

        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 56
        ' The return value is discarded and only line breaks are added here, so the per-team text
        ' in the file is whatever PrepareRosterText appends to txt; the notes appear once, at the
        ' top.
        For i = 1 To 56
            PrepareRosterText(i)
            txt &= vbCrLf & vbCrLf & vbCrLf
            ProgressBar1.Value = i
        Next
        txt1.Text = txt

        If FN <> 0 Then FileClose(FN)
        FN = FreeFile()
        ' The default name ends in ALL instead of team initials, e.g. ROST2ALL.TXT for league 2.
        FileName = FilePath & "ROST" & LTrim(LeagueBritero.LeagueCurrentRecord) & "ALL.TXT"
        SaveFileDialog1.FileName = FileName
        SaveFileDialog1.Filter = "TXT|*.TXT"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FileName = SaveFileDialog1.FileName


        FileOpen(FN, FileName, OpenMode.Output)
        Print(FN, txt1.Text)
        FileClose(FN)

        ' This line is reached only after saving; a cancelled dialog exits earlier and leaves the
        ' bar at its last value.
        ProgressBar1.Value = 0
    End Sub

    Private Sub cmdDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click

        Dim PlayerForm As New frmDisplayPlayer
        ' List1 wins when both lists have a selection. List1 rows map straight to record numbers
        ' offset by StartPlayerList, while List2 rows are looked up in the team's 1-based Players
        ' slots, so row 0 reads Players(1).
        If Me.List1.SelectedIndex > -1 Then
            PlayerBritero2006.PlayerCurrentRecord = StartPlayerList + Me.List1.SelectedIndex
        ElseIf Me.List2.SelectedIndex > -1 Then
            PlayerBritero2006.PlayerCurrentRecord = TeamBritero.Team.Players(Me.List2.SelectedIndex + 1)
        Else : MsgBox("Please select a player to display, first.")
            Exit Sub
        End If
        ' The chosen record is handed over only through the shared PlayerCurrentRecord, which is
        ' set before the dialog opens.
        PlayerForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the table rows for team record x as one HTML string, one row per filled player slot.
    ''' It resets and refills the shared TotalSalary for the caller to read afterwards, and leaves
    ''' TeamBritero.Team and PlayerBritero2006.Player holding team x and its last listed player.
    ''' </summary>
    Public Function PrepareRosterHTML(ByVal x As Short) As String
        Dim i As Short
        Dim TempSalary, Temp As String
        Dim total As String
        ' This loads record x into the shared TeamBritero.Team, replacing whatever team was loaded
        ' before. Anything that later reads TeamBritero.Team sees team x.
        FileGet(TeamNum, TeamBritero.Team, x)
        total = Th("#", 0, 0) & _
            Th("Name", 0, 0) & _
            Th("Pos 1", 0, 0) & _
            Th("Pos 2", 0, 0) & _
            Th("Age", 0, 0) & _
            Th("x", 0, 0) & _
        Th("A", 0, 0) & _
         Th("B", 0, 0) & _
          Th("C", 0, 0) & _
           Th("D", 0, 0) & _
            Th("E", 0, 0) & _
        Th("KR", 0, 0) & _
         Th("PR", 0, 0) & _
          Th("KC", 0, 0) & _
           Th("PC", 0, 0) & _
        Th("Pro", 0, 0) & _
               Th("Salary", 0, 0)

        ' TotalSalary is shared and restarts at 0 for every team, so after a call it holds only
        ' team x's sum.
        TotalSalary = 0
        For i = 1 To 100
            ' Slots hold player record numbers; 0 marks an empty slot and is skipped, so the #
            ' column keeps each player's slot number even across gaps.
            If TeamBritero.Team.Players(i) <> 0 Then
                FileGet(PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(i))
                ' The league record picks which of the five salary fields applies. Val reads the
                ' leading number, e.g. "1500 " adds 1500 and a non-numeric salary adds 0. For a
                ' league number outside 1 to 5, nothing is added and TempSalary keeps the previous
                ' player's value.
                Select Case LeagueBritero.LeagueCurrentRecord
                    Case 1
                        TotalSalary += Val(PlayerBritero2006.Player.Salary1)
                        TempSalary = PlayerBritero2006.Player.Salary1
                    Case 2
                        TotalSalary += Val(PlayerBritero2006.Player.Salary2)
                        TempSalary = PlayerBritero2006.Player.Salary2
                    Case 3
                        TotalSalary += Val(PlayerBritero2006.Player.Salary3)
                        TempSalary = PlayerBritero2006.Player.Salary3
                    Case 4
                        TotalSalary += Val(PlayerBritero2006.Player.Salary4)
                        TempSalary = PlayerBritero2006.Player.Salary4
                    Case 5
                        TotalSalary += Val(PlayerBritero2006.Player.Salary5)
                        TempSalary = PlayerBritero2006.Player.Salary5
                End Select
                ' Str puts a leading space before positive numbers, so slot 7 prints as " 7". The
                ' kick and punt columns join rating, letter and extra fields as stored.
                total = total & _
                      "<tr>" & _
                      "<td>" & Str(i) & _
                                       "</td><td>" & _
                                                     PlayerBritero2006.Player.LastName.Trim + " " + PlayerBritero2006.Player.FirstName.Trim & _
                                                     "</td><td>" & _
                                                     PlayerBritero2006.Player.Position1 & _
                                                     "</td><td>" & _
                                                     PlayerBritero2006.Player.Position2 & _
                                                     "</td><td>" & _
                                                     PlayerBritero2006.Player.Age.ToString & _
                                                     "</td><td>" & _
                                                     PlayerBritero2006.Player.RatingX(0).ToString & _
                                                     "</td><td>" & _
                       PlayerBritero2006.Player.RatingA(0).ToString & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.RatingB(0).ToString & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.RatingC(0).ToString & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.RatingD(0).ToString & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.RatingE(0).ToString & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.KRRating & PlayerBritero2006.Player.KRLetter & " " & PlayerBritero2006.Player.KRLong & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.PRRating & PlayerBritero2006.Player.PRLetter & " " & PlayerBritero2006.Player.PRLong & " " & PlayerBritero2006.Player.PRFairCatch & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.KCRating & PlayerBritero2006.Player.KCLetter & _
                                                         "</td><td>" & _
                                                         PlayerBritero2006.Player.PCRating & PlayerBritero2006.Player.PCLetter & _
                                                         "</td><td>" & _
                       PlayerBritero2006.Player.NFLTeam & _
                                               "</td><td>" & _
                                                               Trim(TempSalary) & _
                                                               "</td><tr>" & vbCrLf
            End If
        Next
        Return total
    End Function

    Private Sub mnuHTMLRosterTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHTMLRosterTeam.Click

        Dim i, j As Short
        txt = ""

        Dim FN As Short
        Dim FileName As String

        ' The year is the four characters ending just before the path's last character, e.g.
        ' "C:\FB\2005\" (length 11) gives Mid from 7, "2005". This needs FilePath to end in a year
        ' plus a separator.
        Dim FYear As String = Mid(FilePath, Len(FilePath) - 4, 4)

        ' The heading uses the team already loaded in TeamBritero.Team; PrepareRosterHTML reloads
        ' the current record later.
        txt = "<html><head><title>" & TeamBritero.Team.TeamName & " " & FYear & "</title>" _
            & "<h3>" & TeamBritero.Team.TeamName & " " & FYear & "</h3>"
        txt &= "<link rel=""stylesheet"" title=""RENMEFEN FB StyleSheet"" type=""text/css"" href=""FBStyleSheet.CSS"">" & vbCrLf
        txt &= "</head>" & vbCrLf
        txt &= "<body>"

        txt &= "<div style='page-break-before:'always'; " _
                    & "   background-color:#EEEEEE; " _
                    & "    width:400; " _
                    & "    height:70'> " _
                    & "</div>" & vbCrLf

        If txtNotes.Text.Trim <> "" Then
            txt &= "<p><hr>" & vbCrLf
            txt &= "<b>Notes:</b>" & vbCrLf
            txt &= txtNotes.Text & vbCrLf
            txt &= "<p><hr>" & vbCrLf
        End If

        txt &= "<table>" & vbCrLf
        ' This must run before the grand total below, since it sets TotalSalary for this team.
        txt &= PrepareRosterHTML(TeamBritero.TeamCurrentRecord)

        If FN <> 0 Then FileClose(FN)

        txt &= "</table>"
        ' Str of the salary sum gives a leading space, e.g. " 12500".
        txt &= "<h4 align=right>GRAND TOTAL " & Str(TotalSalary) & "</h4>" _
         & "</html>"

        txt1.Text = txt

        FN = FreeFile()
        ' The initials come from the record PrepareRosterHTML just loaded, which is the current
        ' team.
        FileName = FilePath & "ROST" & LTrim(LeagueBritero.LeagueCurrentRecord) & Trim(TeamBritero.Team.TeamInitials) & ".HTM"
        SaveFileDialog1.FileName = FileName
        SaveFileDialog1.Filter = "HTML|*.HTM"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FileName = SaveFileDialog1.FileName

        FileOpen(FN, FileName, OpenMode.Output)
        Print(FN, txt1.Text)
        FileClose(FN)
    End Sub

    Private Sub mnuHTMLRosterAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHTMLRosterAll.Click

        Dim i, j As Short
        txt = ""

        Dim FN As Short
        Dim FileName As String

        Dim FYear As String = Mid(FilePath, Len(FilePath) - 4, 4)

        txt = "<html><head><title>" & LeagueBritero.League.LeagueName.Trim & " Rosters " & FYear + "</title>" _
            & "<h2 align=center><font face='Arial'>" & LeagueBritero.League.LeagueName.Trim & " Rosters " & FYear + "</font></h2>"
        txt &= "<link rel=""stylesheet"" title=""RENMEFEN FB StyleSheet"" type=""text/css"" href=""FBStyleSheet.CSS"">" & vbCrLf
        txt &= "</head>" & vbCrLf
        txt &= "<body>"
        ' The page is stamped with the local date and time at which it was generated.
        txt &= "<h5 align=right>" & System.DateTime.Now() & "</h5>"

        txt &= "<body><font face='Arial'>" & vbCrLf
        txt &= "<p><hr>" & vbCrLf

        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 56
        Me.Cursor = Cursors.WaitCursor

        'table of contents
        txt &= "<p align='center'>"
        ' This first pass only builds the contents line. Each team with non-blank initials gets a
        ' link to an anchor named by those initials, which the second pass writes beside the team
        ' name.
        For i = 1 To 56
            FileGet(TeamNum, TeamBritero.Team, i)
            If TeamBritero.Team.TeamInitials.Trim <> "" Then
                txt &= "<a href='#" & TeamBritero.Team.TeamInitials.Trim & "'>" & TeamBritero.Team.TeamInitials.Trim & "</a> | "
            End If
        Next
        txt &= "</p>"
        If txtNotes.Text.Trim <> "" Then
            txt &= "<p><align='left'><hr>" & vbCrLf
            txt &= "<b>Notes:</b><br>" & vbCrLf
            txt &= "<h5>" & txtNotes.Text & "</h5>" & vbCrLf
        End If
        txt &= "<p><hr>" & vbCrLf
        For i = 1 To 56
            ProgressBar1.Value = i

            FileGet(TeamNum, TeamBritero.Team, i)
            ' Teams with a blank name are skipped entirely; each team that is shown starts on a
            ' new printed page.
            If Trim(TeamBritero.Team.TeamName) = "" Then
            Else
                txt &= "<div style=""page-break-before: always;"" > " & vbCrLf
                txt &= "<b><a name='" & TeamBritero.Team.TeamInitials.Trim & "'>" & Trim(TeamBritero.Team.TeamName) & "</b><p>"
                txt &= "<table>" & vbCrLf
                ' PrepareRosterHTML reloads record i itself, so the FileGet above serves only the
                ' name check and the heading.
                txt &= PrepareRosterHTML(i)
                txt &= "</table>"
            End If
        Next
        txt &= "</body></html>"
        txt1.Text = txt
        ProgressBar1.Value = 0
        If FN <> 0 Then FileClose(FN)
        FN = FreeFile()
        ' After the loop TeamBritero.Team holds record 56, so the suggested name carries that
        ' team's initials.
        FileName = FilePath & "ROST" & LTrim(LeagueBritero.LeagueCurrentRecord) & Trim(TeamBritero.Team.TeamInitials) & ".HTM"
        SaveFileDialog1.FileName = FileName
        SaveFileDialog1.Filter = "HTML|*.HTM"
        ' The wait cursor is dropped before the dialog opens so the user can pick a file with the
        ' normal cursor.
        Me.Cursor = Cursors.Default
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FileName = SaveFileDialog1.FileName
        FileOpen(FN, FileName, OpenMode.Output)
        Print(FN, txt1.Text)
        FileClose(FN)
    End Sub

End Class
