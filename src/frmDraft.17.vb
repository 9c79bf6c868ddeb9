' Turns the league's random-access team and player records into export files, and wires toolbar,
' search and letter buttons to the player list. The rookie export scans every player once per
' draft rank 1 to 10 and writes a comma-separated list. The XML export writes a league header and
' then one block per team for records 1 to 56, reading each roster player's record to write salary
' and status for the current league. The platoon export copies each team into a random-access file
' of IEPlatoon records. Each export relies on the open file numbers and the current league and
' team records being set before a menu item is clicked.
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

#Region "Export Files"



    ''' <summary>
    ''' Builds a comma-separated list of players who are available in the current league and have a
    ''' draft value of 1 to 10, ordered by draft value. The text is shown in txt1 and saved only if
    ''' the save dialog is confirmed.
    ''' </summary>
    Private Sub mnuTextRookiesDraftComma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextRookiesDraftComma.Click
        Dim stat As String, counter As Integer
        Dim j As Integer, Rank As Short
        Dim FileName As String, Lin As Integer
        ProgressBar1.Maximum = 10
        ' Reads the current league record so that LeagueBritero.LeagueCurrentRecord selects which
        ' league status field is tested below.
        FileGet(LeagueBritero.LeagueNum, LeagueBritero.League, LeagueBritero.LeagueCurrentRecord)

        txt = ""

        '   Create sorted ratings records file
        txt &= "Num,Last Name,First Name,Pos,Pos 2,Age,x,A,B,C,D,E,Pro,Draft,Eval" & vbCrLf

        tbTxt.Text = "Creating player list..."

        ' The outer loop makes a full pass over the player file for each rank, so players come out
        ' grouped by draft value in ascending order. Within a rank they stay in record order. A
        ' player whose Draft is outside 1 to 10 never matches and is left out.
        For Rank = 1 To 10
            ProgressBar1.Value = Rank
            For j = 1 To PlayerBritero2006.PlayerLastRecord
                Application.DoEvents()
                FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, j)

                ' Each league has its own status field. A player is kept only when that field is
                ' "A" and Val(Draft) equals the current rank. For example, in league 2 a player
                ' with League2Status "A" and Draft "3" is written during the third pass.
                Select Case LeagueBritero.LeagueCurrentRecord
                    Case 1
                        If (PlayerBritero2006.Player.League1Status = "A") And (Val(PlayerBritero2006.Player.Draft) = Rank) Then
                            stat = "  "
                        Else
                            stat = "->"
                        End If
                    Case 2
                        If (PlayerBritero2006.Player.League2Status = "A") And (Val(PlayerBritero2006.Player.Draft) = Rank) Then
                            stat = "  "
                        Else
                            stat = "->"
                        End If
                    Case 3
                        If (PlayerBritero2006.Player.League3Status = "A") And (Val(PlayerBritero2006.Player.Draft) = Rank) Then
                            stat = "  "
                        Else
                            stat = "->"
                        End If
                    Case 4
                        If (PlayerBritero2006.Player.League4Status = "A") And (Val(PlayerBritero2006.Player.Draft) = Rank) Then
                            stat = "  "
                        Else
                            stat = "->"
                        End If
                    Case 5
                        If (PlayerBritero2006.Player.League5Status = "A") And (Val(PlayerBritero2006.Player.Draft) = Rank) Then
                            stat = "  "
                        Else
                            stat = "->"
                        End If
                End Select

                If stat = "->" Then Continue For
                ' The counter runs across all ranks, so rows are numbered 1, 2, 3 and so on for
                ' the whole file. Str puts a leading space before positive numbers, so the first
                ' row starts with " 1".
                counter = counter + 1
                txt = txt & Str(counter) & "," & PlayerBritero2006.Player.LastName & "," & _
                 PlayerBritero2006.Player.Nickname & "," & PlayerBritero2006.Player.Position1 & _
                 "," & PlayerBritero2006.Player.Position2 & "," & PlayerBritero2006.Player.Age & "," & _
                  PlayerBritero2006.Player.RatingX(0).ToString & _
                 "," & PlayerBritero2006.Player.RatingA(0).ToString & "," & PlayerBritero2006.Player.RatingB(0).ToString & _
                    "," & PlayerBritero2006.Player.RatingC(0).ToString & "," & PlayerBritero2006.Player.RatingD(0).ToString & _
                    "," & PlayerBritero2006.Player.RatingE(0).ToString & "," & PlayerBritero2006.Player.NFLTeam & _
                    "," & PlayerBritero2006.Player.Draft & "," & PlayerRanker(CType(j, Short)).ToString & vbCrLf
            Next j
        Next Rank

        ' The default name carries the league number with its leading space trimmed, so league 3
        ' gives ROOKDR3Comma.TXT in FilePath.
        FileName = FilePath & "ROOKDR" & LTrim(LeagueBritero.LeagueCurrentRecord) & "Comma.TXT"
        If Lin <> 0 Then FileClose(Lin)

        Lin = FreeFile()
        txt1.Text = txt

        SaveFileDialog1.FileName = FileName
        SaveFileDialog1.Filter = "TXT|*.TXT"

        ' If the dialog is cancelled, nothing is written, but the list stays visible in txt1.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            FileName = SaveFileDialog1.FileName
            FileOpen(Lin, FileName, OpenMode.Output, OpenAccess.Write)
            Print(Lin, txt1.Text)
            FileClose(Lin)
        End If

        ProgressBar1.Value = 0
        tbTxt.Clear()
    End Sub

#End Region

#Region "Button Presses"

    ''' <summary>
    ''' The toolbar buttons raise the matching menu items' Click events, so each toolbar button and
    ''' its menu item run the same handler.
    ''' </summary>
    Private Sub tbBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnExit.Click
        mnuExit.PerformClick()
    End Sub

    Private Sub tbBtnPrintRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnPrintRoster.Click
        mnuPrintRosterGo.PerformClick()
    End Sub

    Private Sub tbBtnPrintDepthChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnPrintDepthChart.Click
        mnuPrintDepthChart.PerformClick()
    End Sub

    Private Sub cboSwitch_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The combo index starts at 0 while team records start at 1, so index 0 shows team record
        ' 1.
        TeamCurrentRecord = cboSwitch.SelectedIndex + 1
        ShowTeam()
    End Sub

#End Region

#Region "FileExports"

    ''' <summary>
    ''' Writes an XML league file with a .XPL extension. The header is saved first, then one
    ''' TEAMDATA block per team for teams 1 to 56, then the closing LEAGUEDATA tag. Each piece
    ''' passes through TextBox1 before it is printed to the file.
    ''' </summary>
    Private Sub mnuExportTeamsXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportTeamsXML.Click
        Dim j As Short, k As Short
        Dim FileName As String, Lin As Short
        Dim yr As String
        Dim xml As String = " "
        Dim px As Integer
        ' Takes the four characters just before the last character of FilePath. For example,
        ' "C:\D\ABCD\" has length 10, so px is 6 and Mid returns "ABCD". The result is used as the
        ' year in the header and in the file name.
        px = Len(FilePath) - 4
        yr = Mid(FilePath, px, 4)
        xml = "<?xml version='1.0' encoding='ISO-8859-1'?>" & vbCrLf


        xml = xml & "<!-- League " & Str(LeagueCurrentRecord) & " " & Trim(League.LeagueName) & " File " & yr & "-->" & vbCrLf
        xml = xml & "<LEAGUEDATA>" & vbCrLf & " <LEAGUEYEAR>" & yr & "</LEAGUEYEAR>" & vbCrLf
        xml = xml & " <PLAYERFILE>PLAR" & League.Season.Trim & ".XML</PLAYERFILE>" & vbCrLf
        xml = xml & " <LEAGUENUMBER>" & Str(LeagueCurrentRecord) & "</LEAGUENUMBER>" & vbCrLf
        xml = xml & " <LEAGUENAME>" & Trim(League.LeagueName) & "</LEAGUENAME>" & vbCrLf
        ' The salary and phase elements are written with fixed start and end attributes and the
        ' value NO. LOCKED is also written as NO, so the export never carries these settings from
        ' the league record.
        xml = xml & " <SALARIES start=""7/1/2007"" end=""7/8/2007"">NO</SALARIES>" & vbCrLf
        xml = xml & " <PHASE1 start=""7/10/2007"" end=""7/21/2007"" endmatch=""7/28/2007"">NO</PHASE1>" & vbCrLf
        xml = xml & " <PHASE2 start=""8/1/2007"" end=""8/10/2007"">NO</PHASE2>" & vbCrLf
        xml = xml & " <LOCKED>NO</LOCKED>"
        Me.TextBox1.Text = xml

        xml = ""

        If Lin <> 0 Then FileClose(Lin)

        Lin = FreeFile()


        FileName = FilePath & "LEAGUE" & Trim(Str(LeagueCurrentRecord)) & "_" & yr & "_" & League.LeagueName.Trim & ".XPL"
        SaveFileDialog1.FileName = FileName
        SaveFileDialog1.Filter = "XPL|*.XPL"
        ' Cancelling here returns before any file is opened, so only the header text is left in
        ' TextBox1.
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FileName = SaveFileDialog1.FileName
        FileOpen(Lin, FileName, OpenMode.Output, OpenAccess.Write)

        Print(Lin, Me.TextBox1.Text)

        Me.Cursor = Cursors.WaitCursor

        tbProgressBar1.Maximum = 56

        tbTxt.Text = "Writing team data files"

        ' A dot is added to the status text every third team, so 56 teams add 18 dots.
        For j = 1 To 56
            Application.DoEvents()
            tbProgressBar1.Value = j
            If (j Mod 3) = 0 Then
                tbTxt.Text &= "."
            End If

            FileGet(TeamBritero.TeamNum, TeamBritero.Team, j)

            ' The team's stored Win32 colour values pass through the TextBox colours, so
            ' ColorTranslator.ToHtml can write them below as HTML colour strings.
            Me.TextBox1.BackColor = ColorTranslator.FromWin32(TeamBritero.Team.NewKolor)
            Me.TextBox1.ForeColor = ColorTranslator.FromWin32(TeamBritero.Team.NewKolor2)

            xml = ""
            xml = xml & " <TEAMDATA num=""" & j.ToString & """>" & vbCrLf
            ' A team name starting with a zero byte or a space marks an empty slot. That team gets
            ' only an empty TEAMNAME inside its TEAMDATA, with no roster, bids or packages.
            If Asc(Mid(TeamBritero.Team.TeamName, 1, 1)) = 0 Or Asc(Mid(TeamBritero.Team.TeamName, 1, 1)) = 32 Then
                xml = xml & "  <TEAMNAME></TEAMNAME>" & vbCrLf
            Else
                xml = xml & "  <TEAMNAME>" & TeamBritero.Team.TeamName.Trim & "</TEAMNAME>" & vbCrLf
                xml = xml & "  <TEAMINITIALS>" & TeamBritero.Team.TeamInitials.Trim & "</TEAMINITIALS>" & vbCrLf
                If Asc(Mid(TeamBritero.Team.Helmet, 1, 1)) <> 0 And Asc(Mid(TeamBritero.Team.Helmet, 1, 1)) <> 32 Then
                    xml = xml & "  <HELMET>" & TeamBritero.Team.Helmet.Trim & "</HELMET>" & vbCrLf
                Else
                    xml = xml & "  <HELMET></HELMET>" & vbCrLf
                End If
                xml = xml & "  <TEAMNUMBER>" & Str(TeamBritero.Team.TeamNumber) & "</TEAMNUMBER>" & vbCrLf
                xml = xml & "  <KOLOR>" & System.Drawing.ColorTranslator.ToHtml(Me.TextBox1.BackColor) & "</KOLOR>" & vbCrLf
                xml = xml & "  <KOLOR2>" & System.Drawing.ColorTranslator.ToHtml(Me.TextBox1.ForeColor) & "</KOLOR2>" & vbCrLf
                xml = xml & "  <HOT>" & Str(TeamBritero.Team.Hot) & "</HOT>" & vbCrLf
                xml = xml & "  <COLD>" & Str(TeamBritero.Team.Cold) & "</COLD>" & vbCrLf
                xml = xml & "  <PRECIPITATION>" & Str(TeamBritero.Team.Precipitation) & "</PRECIPITATION>" & vbCrLf
                xml = xml & "  <WIND>" & Str(TeamBritero.Team.Wind) & "</WIND>" & vbCrLf
                xml = xml & "  <TURF>" & Str(TeamBritero.Team.Turf) & "</TURF>" & vbCrLf
                xml = xml & "  <STADIUM>" & TeamBritero.Team.Stadium.Trim & "</STADIUM>" & vbCrLf
                xml = xml & "  <COACH>" & Str(TeamBritero.Team.PreSpecifiedCoach) & "</COACH>" & vbCrLf
                ' The stored offense and defense values are shifted on export. A stored 0 is
                ' written as 1 for offense and 6 for defense.
                xml = xml & "  <INITIALOFFENSE>" & Str(TeamBritero.Team.InitialOffense + 1) & "</INITIALOFFENSE>" & vbCrLf
                xml = xml & "  <INITIALDEFENSE>" & Str(TeamBritero.Team.InitialDefense + 6) & "</INITIALDEFENSE>" & vbCrLf
                xml = xml & "  <TOTALSPENT>0</TOTALSPENT>" & vbCrLf
                xml = xml & "  <PLAYERS>" & vbCrLf

                ' Every team gets exactly 100 PLAYERNUMBER elements. An empty roster slot, which
                ' holds 0, becomes a placeholder with zero salary and empty status. Any other slot
                ' is a player record number whose record is read for its code number.
                For k = 1 To 100
                    If TeamBritero.Team.Players(k) = 0 Then
                        xml = xml & "      <PLAYERNUMBER SALARY=""0"" NEWSALARY=""0"" STATUS="""">0</PLAYERNUMBER>" & vbCrLf
                        Continue For
                    End If

                    FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(k))
                    ' Salary and status come from the fields for the current league, so the same
                    ' player shows league-specific values in each league's export.
                    Select Case LeagueBritero.LeagueCurrentRecord
                        Case 1
                            xml = xml & "      <PLAYERNUMBER SALARY=""" & PlayerBritero2006.Player.Salary1.Trim & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League1Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                        Case 2
                            xml = xml & "      <PLAYERNUMBER SALARY=""" & PlayerBritero2006.Player.Salary2.Trim & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League2Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                        Case 3
                            xml = xml & "      <PLAYERNUMBER SALARY=""" & PlayerBritero2006.Player.Salary3.Trim & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League3Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                        Case 4
                            xml = xml & "      <PLAYERNUMBER SALARY=""" & PlayerBritero2006.Player.Salary4.Trim & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League4Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                        Case 5
                            xml = xml & "      <PLAYERNUMBER SALARY=""" & PlayerBritero2006.Player.Salary5.Trim & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League5Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                    End Select
                Next k
                xml = xml & "  </PLAYERS>" & vbCrLf
                xml = xml & "  <BIDS>" & vbCrLf
                ' One hundred empty BID elements are written for every named team, so the bids
                ' section always has the same shape.
                For k = 1 To 100
                    xml = xml & "      <BID amt=""0"" date="""" ends="""" news="""" player="""">0</BID>" & vbCrLf
                Next k
                xml = xml & "  </BIDS>" & vbCrLf

                ' Each package is appended in a fixed order under its own tag name: offense 1 to
                ' 5, defense 1 to 5, returns, kicks, field goal and backups.
                xml = xml & TheStuff.PlatoonsToXML("opkg1", TeamBritero.Team.OPackage1)
                xml = xml & TheStuff.PlatoonsToXML("opkg2", TeamBritero.Team.OPackage2)
                xml = xml & TheStuff.PlatoonsToXML("opkg3", TeamBritero.Team.OPackage3)
                xml = xml & TheStuff.PlatoonsToXML("opkg4", TeamBritero.Team.OPackage4)
                xml = xml & TheStuff.PlatoonsToXML("opkg5", TeamBritero.Team.OPackage5)
                xml = xml & TheStuff.PlatoonsToXML("dpkg1", TeamBritero.Team.DPackage1)
                xml = xml & TheStuff.PlatoonsToXML("dpkg2", TeamBritero.Team.DPackage2)
                xml = xml & TheStuff.PlatoonsToXML("dpkg3", TeamBritero.Team.DPackage3)
                xml = xml & TheStuff.PlatoonsToXML("dpkg4", TeamBritero.Team.DPackage4)
                xml = xml & TheStuff.PlatoonsToXML("dpkg5", TeamBritero.Team.DPackage5)
                xml = xml & TheStuff.PlatoonsToXML("koret", TeamBritero.Team.KORetPackage)
                xml = xml & TheStuff.PlatoonsToXML("ptret", TeamBritero.Team.PTRetPackage)
                xml = xml & TheStuff.PlatoonsToXML("ko", TeamBritero.Team.KOPackage)
                xml = xml & TheStuff.PlatoonsToXML("pt", TeamBritero.Team.PTPackage)
                xml = xml & TheStuff.PlatoonsToXML("fg", TeamBritero.Team.FieldGoal)
                xml = xml & TheStuff.PlatoonsToXML("obak", TeamBritero.Team.OBackups)
                xml = xml & TheStuff.PlatoonsToXML("dbak", TeamBritero.Team.DBackups)
                xml = xml & TheStuff.PlatoonsToXML("sbak", TeamBritero.Team.SBackups)
            End If
            xml = xml & " </TEAMDATA>" & vbCrLf
            Me.TextBox1.Text = xml
            ' Each team block goes to the file as soon as it is built, so the whole document is
            ' never held in one string.
            Print(Lin, Me.TextBox1.Text)

        Next j
        xml = "</LEAGUEDATA>" & vbCrLf
        Me.TextBox1.Text = xml
        Print(Lin, Me.TextBox1.Text)
        FileClose(Lin)

        Me.Cursor = Cursors.Default

        tbProgressBar1.Value = 0
        tbTxt.Text = "Task completed"

    End Sub


#End Region

#Region " Search/Find Player "


    ''' <summary>
    ''' Returns the first index j, from 1 to PlayerLastRecord, where the trimmed CodeList(j) equals
    ''' the trimmed c. It returns 0 for a blank c or when nothing matches. Index 0 of CodeList is
    ''' never checked, so CodeList must reach at least PlayerLastRecord.
    ''' </summary>
    Public Function FindPlayer(ByVal c As String, ByVal ParamArray CodeList() As String) As Short
        Dim j As Short

        Dim result As Short = 0

        If c.Trim = "" Then
            Exit Function
        End If

        For j = 1 To PlayerBritero2006.PlayerLastRecord
            If c.Trim = CodeList(j).Trim Then
                result = j
                Exit For
            End If
        Next

        Return result
    End Function

#End Region

    Private Sub mnuExportTeamsPLT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportTeamsPLT.Click
        Dim j As Short, k As Short


        SaveFileDialog1.Filter = ("Platoon Files|*.PLT")

        ' Str puts a leading space before the league number, so league 2 gives the default name
        ' "PLAT_ALL_LG 2.PLT".
        IEPlatoonFile = "PLAT_ALL_LG" & Str(LeagueCurrentRecord) & ".PLT"

        SaveFileDialog1.FileName = IEPlatoonFile
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        IEPlatoonFile = SaveFileDialog1.FileName

        If IEPlatoonNum <> 0 Then FileClose(IEPlatoonNum)

        IEPlatoonNum = FreeFile()
        IEPlatoonLen = Len(IEPlatoon)

        ' The file is random-access with a record length of Len(IEPlatoon), so record k sits at a
        ' fixed offset. Writing and reading back record 1 first starts the file with one full
        ' record before the loop overwrites it with team 1.
        FileOpen(IEPlatoonNum, IEPlatoonFile, OpenMode.Random, OpenAccess.ReadWrite, , IEPlatoonLen)
        FilePut(IEPlatoonNum, IEPlatoon, 1)
        FileGet(IEPlatoonNum, IEPlatoon, 1)

        ProgressBar1.Maximum = 56

        ' Record k of the platoon file holds team k, for all 56 teams, tagged with the current
        ' league number.
        For k = 1 To 56

            FileGet(TeamBritero.TeamNum, TeamBritero.Team, k)
            Me.Cursor = Cursors.WaitCursor

            ProgressBar1.Value = k

            IEPlatoon.InitialDefense = Team.InitialDefense
            IEPlatoon.InitialOffense = Team.InitialOffense
            IEPlatoon.TeamName = Team.TeamName
            IEPlatoon.League = LeagueCurrentRecord
            IEPlatoon.TeamNumber = k
            ' Copies the 100 roster slots and then the 11 entries, indices 0 to 10, of every
            ' package and backup list.
            For j = 1 To 100
                IEPlatoon.Players(j) = Team.Players(j)
            Next j

            For j = 0 To 10
                IEPlatoon.OPackage1(j) = Team.OPackage1(j)
                IEPlatoon.OPackage2(j) = Team.OPackage2(j)
                IEPlatoon.OPackage3(j) = Team.OPackage3(j)
                IEPlatoon.OPackage4(j) = Team.OPackage4(j)
                IEPlatoon.OPackage5(j) = Team.OPackage5(j)

                IEPlatoon.DPackage1(j) = Team.DPackage1(j)
                IEPlatoon.DPackage2(j) = Team.DPackage2(j)
                IEPlatoon.DPackage3(j) = Team.DPackage3(j)
                IEPlatoon.DPackage4(j) = Team.DPackage4(j)
                IEPlatoon.DPackage5(j) = Team.DPackage5(j)

                IEPlatoon.KORetPackage(j) = Team.KORetPackage(j)
                IEPlatoon.PTRetPackage(j) = Team.PTRetPackage(j)
                IEPlatoon.KOPackage(j) = Team.KOPackage(j)
                IEPlatoon.PTPackage(j) = Team.PTPackage(j)
                IEPlatoon.FieldGoal(j) = Team.FieldGoal(j)
                IEPlatoon.OBackups(j) = Team.OBackups(j)
                IEPlatoon.DBackups(j) = Team.DBackups(j)
                IEPlatoon.SBackups(j) = Team.SBackups(j)
            Next j
            IEPlatoon.NewKolor = Team.NewKolor
            IEPlatoon.NewKolor2 = Team.NewKolor2
            IEPlatoon.Stadium = Team.Stadium
            IEPlatoon.TeamInitials = Team.TeamInitials
            IEPlatoon.Hot = Team.Hot
            IEPlatoon.Cold = Team.Cold
            IEPlatoon.Precipitation = Team.Precipitation
            IEPlatoon.Wind = Team.Wind
            IEPlatoon.Turf = Team.Turf
            IEPlatoon.Kolor = Team.Kolor
            IEPlatoon.Kolor2 = Team.Kolor2

            ' Writing to record k replaces any earlier content at that position. Picking an
            ' existing file therefore overwrites its first 56 records.
            FilePut(IEPlatoonNum, IEPlatoon, k)
        Next k
        FileClose(IEPlatoonNum)

        Me.Cursor = Cursors.Default
        MsgBox("Export Complete")
        ' The loop leaves TeamBritero.Team holding team 56, so the current team is read back before
        ' the display refreshes.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        ShowTeam()
        ShowPlayers()
    End Sub

#Region "Alphabet Buttons"

    ''' <summary>
    ''' Pressing Enter in the search box runs the same handler as clicking the search button.
    ''' </summary>
    Private Sub txtSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If e.KeyCode = Keys.Enter Then
            cmdSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Each letter button's Tag holds its letter position. A non-numeric Tag gives Val 0, and the
    ''' value is clamped to 1 to 26. AlphaOrder then maps it to a starting position in the player
    ''' list, which is clamped again to 1 to PlayerLastRecord before the list is redrawn.
    ''' </summary>
    Private Sub btnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ.Click, btnI.Click, btnH.Click, btnG.Click, btnF.Click, btnE.Click, btnD.Click, btnC.Click, btnB.Click, btnA.Click, btnZ.Click, btnY.Click, btnX.Click, btnW.Click, btnV.Click, btnU.Click, btnT.Click, btnS.Click, btnR.Click, btnQ.Click, btnPL.Click, btnO.Click, btnN.Click, btnM.Click, btnL.Click, btnKL.Click
        StartPlayerList = Val(sender.Tag)
        If StartPlayerList < 1 Then StartPlayerList = 1
        If StartPlayerList > 26 Then StartPlayerList = 26
        StartPlayerList = AlphaOrder(StartPlayerList)
        If StartPlayerList < 1 Then StartPlayerList = 1

        ' This upper clamp keeps a letter with no matching players, or a mapped value past the end
        ' of the file, from starting the list beyond the last player record.
        If StartPlayerList > PlayerLastRecord Then StartPlayerList = PlayerLastRecord

        ShowPlayers()
    End Sub

#End Region
End Class
