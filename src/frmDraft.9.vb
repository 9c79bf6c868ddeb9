' Form handlers for the draft screen: pick team colours, open the helmet editor, reset every
' player onto their pro team, and build printable, CSV or XML rosters. Team and player records are
' read and written by record number through FileGet and FilePut on the TeamNum and PlayerNum
' files, using the shared Team and Player buffers. The roster builders append to the form-level
' txt, so callers clear txt before building. PrepareRosterText also fills StringToPrint, which
' PrintDocument1_PrintPage uses up page by page.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing 'For Printing
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

#Region "Print Roster"
#End Region

    Private Sub cmdForeground_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdForeground.Click
        ColorDialog1.SolidColorOnly = True
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Reload the current team record before changing one field, so the write keeps the
            ' rest of the stored record. ToWin32 stores the colour as an integer.
            FileGet(TeamNum, Team, TeamCurrentRecord)
            Team.NewKolor2 = ColorTranslator.ToWin32(ColorDialog1.Color)
            FilePut(TeamNum, Team, TeamCurrentRecord)
            ShowTeam()
        End If
    End Sub
    Private Sub cmdBackground_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBackground.Click
        ColorDialog1.SolidColorOnly = True
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Same read, change and write as the foreground handler, but it sets NewKolor instead
            ' of NewKolor2.
            FileGet(TeamNum, Team, TeamCurrentRecord)
            Team.NewKolor = ColorTranslator.ToWin32(ColorDialog1.Color)
            FilePut(TeamNum, Team, TeamCurrentRecord)
            ShowTeam()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmHelmet As New frmHelmet
        frmHelmet.ShowDialog()
        ' ShowTeam runs after the modal helmet dialog closes, so the display is rebuilt from the
        ' stored team record.
        ShowTeam()
    End Sub

    Private Sub frmDraft_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim x, recnum, x2 As Integer
        Dim Response As Short
        Response = MsgBox("This option will release all players " + _
                          "and place them on their original Pro League teams. " + _
                           "Are you sure you want to do this?", _
                          MsgBoxStyle.YesNoCancel, _
                          "AutoPlace Option")
        ' 6 is the Yes result of MsgBox, so both No and Cancel leave everything untouched.
        If Response <> 6 Then Exit Sub 'Answer was No
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        '__Set all players to a free agent
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = PlayerLastRecord
        ' Pass 1 releases every player. Only the status field for the league in
        ' LeagueCurrentRecord is set to "A", and other leagues keep their status. A value outside
        ' 1 to 5 changes nothing, but each record is still written back.
        For recnum = 1 To PlayerLastRecord
            Application.DoEvents()
            ProgressBar1.Value = recnum
            FileGet(PlayerNum, Player, recnum)
            Select Case LeagueCurrentRecord
                Case 1
                    Player.League1Status = "A" 'Disassociate with Team
                Case 2
                    Player.League2Status = "A"
                Case 3
                    Player.League3Status = "A"
                Case 4
                    Player.League4Status = "A"
                Case 5
                    Player.League5Status = "A"
            End Select
            FilePut(PlayerNum, Player, recnum)
        Next

        '__Now reset players on the original Pro teams
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 56
        ' Pass 2 empties all 100 roster slots of team records 1 to 56, so pass 3 fills them from
        ' scratch.
        For recnum = 1 To 56
            Application.DoEvents()
            ProgressBar1.Value = recnum
            FileGet(TeamNum, Team, recnum)
            For x = 1 To 100
                Team.Players(x) = Nothing
            Next x
            FilePut(TeamNum, Team, recnum)
        Next
        Me.Cursor = Windows.Forms.Cursors.Default
        ProgressBar1.Value = 0
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        For x = 1 To 56
            Application.DoEvents()
            ProgressBar1.Value = x
            FileGet(TeamNum, Team, x)
            ' Records whose name starts with character 0 or a space (32) count as unused and get
            ' no players.
            If Asc(Mid(Team.TeamName, 1, 1)) <> 0 And Asc(Mid(Team.TeamName, 1, 1)) <> 32 Then
                For recnum = 1 To PlayerLastRecord
                    FileGet(PlayerNum, Player, recnum)
                    ' A player matches when NFLTeam equals the team's TeamInitials after trimming
                    ' and upper-casing, so "nyg " matches "NYG".
                    If Trim(UCase(Player.NFLTeam)) = Trim(UCase(Team.TeamInitials)) Then
                        Select Case LeagueCurrentRecord
                            Case 1
                                Player.League1Status = "N" 'Associate with Pro League Team
                            Case 2
                                Player.League2Status = "N"
                            Case 3
                                Player.League3Status = "N"
                            Case 4
                                Player.League4Status = "N"
                            Case 5
                                Player.League5Status = "N"
                        End Select
                        FilePut(PlayerNum, Player, recnum)
                        FileGet(TeamNum, Team, x)
                        ' The player's record number goes into the first empty slot. If all 100
                        ' slots are full, the status is still set to "N", but the player is not
                        ' listed on the team.
                        For x2 = 1 To 100
                            If Team.Players(x2) = Nothing Then
                                Team.Players(x2) = recnum
                                FilePut(TeamNum, Team, x)
                                Exit For
                            End If
                        Next x2
                    End If
                Next recnum
            End If
        Next x
        Call ShowTeam()
        Call ShowPlayers()
        ProgressBar1.Value = 0
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Each call prints as much of StringToPrint as fits inside the margins, then keeps the rest
    ''' for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim Measure As New StringFormat
        Dim Bounds As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' The measuring area is one font line shorter than the margin box, so a last line cut off
        ' at the bottom is not counted as fitting.
        Dim SizeMeasure As New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))

        ' Word trimming makes fits end on a word boundary, so a page break never splits a word.
        Measure.Trimming = StringTrimming.Word

        Dim fits As Integer
        Dim numLines As Integer
        e.Graphics.MeasureString(StringToPrint, PrintFont, SizeMeasure, Measure, fits, numLines)

        Dim strPrint As String = StringToPrint.Substring(0, fits)

        e.Graphics.DrawString(strPrint, PrintFont, Brushes.Black, Bounds, Measure)

        If fits < StringToPrint.Length Then
            ' Dropping the printed characters means the next PrintPage call starts where this page
            ' stopped.
            StringToPrint = StringToPrint.Substring(fits)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Once the last page is printed, StringToPrint is reloaded from txt1, so a later print
            ' job starts from the full text again.
            StringToPrint = txt1.Text

        End If
    End Sub


    Private Sub mnuPrintSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click
        Try
            ' The dialog edits the shared PrintPageSettings object. PrepareRosterText sets margins
            ' and portrait orientation on that same object, so those choices are replaced whenever
            ' a roster is prepared.
            PageSetupDialog1.PageSettings = PrintPageSettings
            PageSetupDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    '_________Print Roster
    Public Function PrepareRosterText(ByVal theTeam As Short) As String
        ' The roster is added to the form-level txt, which the callers show, print or save.
        Dim x, x2 As Short
        Try

            With PrintPageSettings
                ' Margins are in hundredths of an inch.
                .Margins.Left = 25
                .Margins.Top = 25
                .Margins.Bottom = 50
                .Margins.Right = 25
            End With
            ' A fixed-width font keeps the padded columns lined up under the header.
            PrintFont = New Font("Courier New", 10)

            PrintPageSettings.Landscape = False
            PrintDocument1.DefaultPageSettings = PrintPageSettings

            FileGet(TeamNum, Team, theTeam)
            ' On a blank team the result stays Nothing and StringToPrint is cleared.
            If Trim(Team.TeamName) = "" Then
                txt1.Text = ""
                StringToPrint = ""
                Exit Function

            End If
            ' The title line, a blank line and the column header make three lines, which is why x2
            ' starts at 3.
            txt += Space(20) & RTrim(Team.TeamName) & " Roster"
            txt += vbCrLf & vbCrLf
            txt += "Last Name" & Space(7) & "First" & Space(5) & "Pos   x A B C D E Age Inj" & vbCrLf

            x2 = 3
            For x = 1 To 100
                If Team.Players(x) <> Nothing Then
                    x2 = x2 + 1
                    FileGet(PlayerNum, Player, Team.Players(x))
                    ' Str puts a leading space before positive numbers, so padding to four
                    ' characters aligns the slot numbers. Str(5) is " 5", which gets two more
                    ' spaces, and Str(100) is " 100", which gets none.
                    txt += Str(x) & Space(4 - Len(Str(x))) & Player.LastName & _
                    Player.FirstName & Player.Position1 & " " & Player.Position2 & " " & Player.RatingX(0).ToString & " " & _
                    Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & Player.RatingC(0).ToString & " " & _
                    Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & Player.Age & "  " & Player.Injury & vbCrLf
                End If
            Next x
            ' Blank lines are added until the line count is a multiple of 64. With 45 players, x2
            ' is 48, so 16 blank lines bring it to 64. With 61 players, x2 is already 64 and
            ' nothing is added.
            Do While x2 Mod 64 <> 0
                txt += vbCrLf
                x2 = x2 + 1
            Loop
            StringToPrint = txt
            PrepareRosterText = txt
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' This appends a header and one comma-separated row per filled slot to txt, without clearing
    ''' it first. The parameter x is the team record number, and it is reused as the slot counter
    ''' once the team is loaded.
    ''' </summary>
    Public Sub PrepareRosterCSV(ByVal x As Short)
        FileGet(TeamNum, Team, x)
        If Trim(Team.TeamName) = "" Then
            txt1.Text = ""
            Exit Sub

        End If
        txt += "Num,Last Name,First Name,Pos 1,Pos 2,Age,x,A,B,C,D,E,Pro,Inj,KR,KC,PR,PC,Salary,,," & vbCrLf

        Dim x2 As Short
        Dim Salary As String
        x2 = 4
        For x = 1 To 100
            If Team.Players(x) <> Nothing Then
                FileGet(PlayerNum, Player, Team.Players(x))
                ' Salary comes from the field for the current league. For any other league value
                ' it stays Nothing, and Trim turns that into an empty column.
                Select Case LeagueCurrentRecord
                    Case 1
                        Salary = Player.Salary1
                    Case 2
                        Salary = Player.Salary2
                    Case 3
                        Salary = Player.Salary3
                    Case 4
                        Salary = Player.Salary4
                    Case 5
                        Salary = Player.Salary5
                End Select

                ' Num is the roster slot number, not the player record number. Each row ends in
                ' the same three commas as the header, so the column counts match.
                txt += Str(x) & "," & Player.LastName & "," & _
                Player.FirstName & "," & Player.Position1 & "," & Player.Position2 & "," & Player.Age & "," & _
                Player.RatingX(0).ToString & "," & Player.RatingA(0).ToString & "," & Player.RatingB(0).ToString & "," & Player.RatingC(0).ToString & "," & _
                Player.RatingD(0).ToString & "," & Player.RatingE(0).ToString & "," & Player.NFLTeam & "," & _
                Player.Injury & "," & _
                Trim(Player.KRRating) & Trim(Player.KRLetter) & "," & Trim(Player.KCRating) & Trim(Player.KCLetter) & _
                "," & Trim(Player.PRRating) & Trim(Player.PRLetter) & "," & Trim(Player.PCRating) & Trim(Player.PCLetter) & "," & _
                Trim(Salary) & ",,," & vbCrLf
                x2 = x2 + 1
            End If

        Next x

    End Sub
    ''' <summary>
    ''' Appends one PLAYER element per filled slot, wrapped in a single PLAYERDATA element, to txt
    ''' without clearing it. As in the CSV builder, x is reused as the slot counter after the team
    ''' record is read.
    ''' </summary>
    Public Sub PrepareRosterXML(ByVal x As Short)
        FileGet(TeamNum, Team, x)
        If Trim(Team.TeamName) = "" Then
            txt1.Text = ""
            Exit Sub

        End If
        txt += Space(2) & "<PLAYERDATA>" & vbCrLf


        Dim Salary As String

        For x = 1 To 100
            If Team.Players(x) <> Nothing Then
                FileGet(PlayerNum, Player, Team.Players(x))
                Select Case LeagueCurrentRecord
                    Case 1
                        Salary = Player.Salary1
                    Case 2
                        Salary = Player.Salary2
                    Case 3
                        Salary = Player.Salary3
                    Case 4
                        Salary = Player.Salary4
                    Case 5
                        Salary = Player.Salary5
                End Select
                txt += Space(4) & "<PLAYER>" & vbCrLf
                ' Unlike the CSV Num column, NUMBR holds the player record number stored in the
                ' slot.
                txt += Space(6) & "<NUMBR>" & Trim(Str(Team.Players(x))) & "</NUMBR>" & vbCrLf
                txt += Space(6) & "<LAST_NAME>" & Trim(Player.LastName) & "</LAST_NAME>" & vbCrLf
                txt += Space(6) & "<FIRST_NAME>" & Player.FirstName & "</FIRST_NAME>" & vbCrLf
                txt += Space(6) & "<POS1>" & Player.Position1 & "</POS1>" & vbCrLf
                txt += Space(6) & "<POS2>" & Player.Position2 & "</POS2>" & vbCrLf
                txt += Space(6) & "<AGE>" & Player.Age & "</AGE>" & vbCrLf
                txt += Space(6) & "<RatX>" & _
                Player.RatingX(0).ToString & "</RatX>" & vbCrLf
                txt += Space(6) & "<RatA>" & _
                Player.RatingA(0).ToString & "</RatA>" & vbCrLf
                txt += Space(6) & "<RatB>" & _
                Player.RatingB(0).ToString & "</RatB>" & vbCrLf
                txt += Space(6) & "<RatC>" & _
                Player.RatingC(0).ToString & "</RatC>" & vbCrLf
                txt += Space(6) & "<RatD>" & _
                Player.RatingD(0).ToString & "</RatD>" & vbCrLf
                txt += Space(6) & "<RatE>" & _
                Player.RatingE(0).ToString & "</RatE>" & vbCrLf
                txt += Space(6) & "<PRO>" & Player.NFLTeam & "</PRO>" & vbCrLf
                txt += Space(6) & "<INJ>" & Player.Injury & "</INJ>" & vbCrLf
                ' The KR rating and letter are written without trimming, while the KC, PR and PC
                ' values are trimmed.
                txt += Space(6) & "<KRRat>" & Player.KRRating & "</KRRat>" & vbCrLf
                txt += Space(6) & "<KRLet>" & Player.KRLetter & "</KRLet>" & vbCrLf
                txt += Space(6) & "<KCRat>" & Trim(Player.KCRating) & _
                "</KCRat>" & vbCrLf

                txt += Space(6) & "<KCLet>" & Trim(Player.KCLetter) & "</KCLet>" & vbCrLf

                txt += Space(6) & "<PRRat>" & Trim(Player.PRRating) & _
                "</PRRat>" & vbCrLf
                txt += Space(6) & "<PRLet>" & Trim(Player.PRLetter) & _
                "</PRLet>" & vbCrLf
                txt += Space(6) & "<PCRat>" & Trim(Player.PCRating) & _
                "</PCRat>" & vbCrLf
                txt += Space(6) & "<PCLet>" & Trim(Player.PCLetter) & _
                "</PCLet>" & vbCrLf
                txt += Space(6) & "<SALARY>" & Trim(Salary) & "</SALARY>" & vbCrLf
                txt += Space(4) & "</PLAYER>" & vbCrLf
            End If

        Next x

        txt += Space(2) & "</PLAYERDATA>" & vbCrLf

    End Sub
    Private Sub mnuPrintRosterGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintRosterGo.Click
        ' txt is cleared first because PrepareRosterText appends to it. Otherwise an earlier
        ' roster would be printed again ahead of this one.
        txt = ""
        txt1.Text = PrepareRosterText(TeamCurrentRecord)

        Try
            PrintDocument1.DefaultPageSettings = PrintPageSettings
            ' The print dialog's printer settings are attached to the document before the dialog
            ' opens, so the user's choices in the dialog apply to the Print call.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

End Class
