' Builds a plain-text roster report for every team and saves it to a file. The menu handler walks
' team records 1 through 56 and calls PrepareRosterText for each one. That method reads the team
' and its players from record files and appends formatted lines to the shared Txt string. The
' finished text is shown in Text1 and then written to the file picked in SaveFileDialog1.
Option Strict Off
Option Explicit On
Partial Public Class frmPlatoons
	Inherits System.Windows.Forms.Form

	
    Private Sub mnuTextRosterAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextRosterAll.Click
        Dim i As Short
        Dim theFile As String
        Dim thePrintout As Short

        ' PrepareRosterText only appends to Txt, so it must be cleared before the loop.
        Txt = ""
		ProgressBar1.Value = 0
		ProgressBar1.Maximum = 56
		For i = 1 To 56
			PrepareRosterText(i)
			Txt = Txt & vbCrLf & vbCrLf & vbCrLf
			ProgressBar1.Value = i
		Next 

		Text1.Text = Txt
        thePrintout = 0
		If thePrintout Then
            FileClose(CInt(thePrintout))
        End If
        ' FreeFile supplies an unused file number, which FileOpen, Print and FileClose then share.
        thePrintout = FreeFile()

        ' The suggested name includes the league record, so record 3 gives FilePath &
        ' "ROST3ALL.TXT".
        theFile = GlobalBritero.FilePath & "ROST" & LTrim(CStr(LeagueBritero.LeagueCurrentRecord)) & "ALL.TXT"
        SaveFileDialog1.FileName = theFile
        SaveFileDialog1.Filter = "TXT|*.TXT"
        ' Cancelling resets the progress bar and writes no file.
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then ProgressBar1.Value = 0 : Exit Sub
        theFile = SaveFileDialog1.FileName
        FileOpen(CInt(thePrintout), theFile, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        Print(thePrintout, Text1.Text)
        FileClose(CInt(thePrintout))
        ProgressBar1.Value = 0
    End Sub
	
#Region "variables"
#End Region

    Public Sub PrepareRosterText(ByVal theTeam As Short)
        Dim thePlayer, i As Short
        Dim thePayroll As String
        Dim TotalPayroll As Single
        TotalPayroll = 0


        FileGet(TeamBritero.TeamNum, TeamBritero.Team, theTeam)
        ' A blank team name marks an unused record, and nothing is added to Txt for it.
        If Trim(TeamBritero.Team.TeamName) = "" Then
            Text1.Text = ""
            Exit Sub
        End If
        Txt = Txt & Space(20) & RTrim(TeamBritero.Team.TeamName) & " Roster"
        Txt = Txt & vbCrLf & vbCrLf  '2 carriage returns
        Txt = Txt & "Last Name" & Space(7) & "First" & Space(5)
        Txt = Txt & "Pos   x A B C D E Age Inj Sal" & vbCrLf
        thePlayer = 4
        ' Each nonzero entry in Players is a player record number, and zero skips that slot.
        For i = 1 To 100
            If TeamBritero.Team.Players(i) Then
                FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(i))
                ' The salary field comes from the current league record, from 1 to 5.
                Select Case LeagueBritero.LeagueCurrentRecord
                    Case 1 : thePayroll = PlayerBritero2006.Player.Salary1
                    Case 2 : thePayroll = PlayerBritero2006.Player.Salary2
                    Case 3 : thePayroll = PlayerBritero2006.Player.Salary3
                    Case 4 : thePayroll = PlayerBritero2006.Player.Salary4
                    Case 5 : thePayroll = PlayerBritero2006.Player.Salary5
                End Select
                ' Val reads the leading number in the salary text, so "1.5" adds 1.5 and
                ' non-numeric text adds 0.
                TotalPayroll = TotalPayroll + Val(thePayroll)
                ' Str puts a leading space before non-negative numbers, so slot 7 becomes " 7" and
                ' gets two spaces of padding to fill four columns.
                Txt = Txt & Str(i) & Space(4 - Len(Str(i)))
                Txt = Txt & PlayerBritero2006.Player.LastName
                Txt = Txt & PlayerBritero2006.Player.FirstName
                Txt = Txt & PlayerBritero2006.Player.Position1
                Txt = Txt & " " & PlayerBritero2006.Player.Position2
                Txt = Txt & " " & PlayerBritero2006.Player.RatingX(0).ToString
                Txt = Txt & " " & PlayerBritero2006.Player.RatingA(0).ToString
                Txt = Txt & " " & PlayerBritero2006.Player.RatingB(0).ToString
                Txt = Txt & " " & PlayerBritero2006.Player.RatingC(0).ToString
                Txt = Txt & " " & PlayerBritero2006.Player.RatingD(0).ToString
                Txt = Txt & " " & PlayerBritero2006.Player.RatingE(0).ToString
                Txt = Txt & " " & PlayerBritero2006.Player.Age
                Txt = Txt & "  " & PlayerBritero2006.Player.Injury
                Txt = Txt & "  " & thePayroll
                Txt = Txt & "  " & vbCrLf
                thePlayer = thePlayer + 1
            End If
        Next i
        ' The total is the sum of the Val of each listed player's salary.
        Txt = Txt & Space(50) & "GRAND TOTAL " & Str(TotalPayroll) & vbCrLf
    End Sub
End Class
