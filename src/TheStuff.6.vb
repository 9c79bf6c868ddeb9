' Exports the current league to a single XML-formatted .XPL text file. The league record is read
' first; a header is built and the user chooses a destination. Three passes over the shared record
' buffers follow: team data with rosters and packages, then team stats, then player stats. FileGet
' fills the shared structures of the LeagueBritero, TeamBritero, PlayerBritero2006 and
' StatsBritero parts, and each chunk of text is printed to the output file as soon as it is built.
' Nothing is opened or written unless the save dialog returns OK.
Partial Module TheStuff


    ''' <summary>
    ''' The four controls are caller-owned: tbTxt shows status text, pb shows progress, sv picks the
    ''' output path, and TextBox1 serves as a staging area for text and as a colour converter.
    ''' Before calling, FilePath must be set and the record files behind LeagueNum, TeamNum,
    ''' PlayerNum, TeamStatsNum and StatsCompNum must already be open, because FileGet needs an open
    ''' file number. StatsCompLast must also hold the number of player stat records.
    ''' </summary>
    Sub ExportAll(ByVal tbTxt As ToolStripTextBox, ByVal pb As ToolStripProgressBar, ByVal TextBox1 As TextBox, ByVal sv As SaveFileDialog)

        ' This is the file number used with Print and FileClose. It stays 0 until FreeFile
        ' supplies a number.
        Dim HoldFileNum As Short
        ' SaveStuff holds only the chunk being built at the moment. It is printed and then
        ' replaced, never appended across sections, so the string stays about the size of one team
        ' or one stat block instead of growing with the whole export.
        Dim SaveStuff As String, SaveStuff2 As String
        ' CC counts team records (1 to 56) in the first two passes and player stat records in the
        ' third. CC2 counts the 100 roster slots and the 100 bid placeholders inside one team.
        Dim CC As Short, CC2 As Short
        Dim TFPath As String, TFName As String
        Dim LI As LeagueBritero.LeagueInfo
        Dim NI As TeamBritero.NTeamInfo
        Dim PI As PlayerBritero2006.PlayerInfo2
        Dim TSI As StatsBritero.TeamStatsType
        Dim PSI As StatsBritero.StatsCompType

        SaveStuff = " "
        SaveStuff2 = ""
        'Next lets find which league is current
        FileGet(LeagueBritero.LeagueNum, LeagueBritero.League, LeagueBritero.LeagueCurrentRecord)
        ' The league record was read into LeagueBritero.League just before this line. Mid is
        ' 1-based and takes four characters starting five from the end, so the last character is
        ' skipped. For FilePath "C:\FB\ABCD\" (length 11) it starts at position 7 and gives
        ' "ABCD". That value becomes LEAGUEYEAR and part of the default file name.
        TFName = Mid(FilePath, Len(FilePath) - 4, 4)
        ' The header is assembled in memory first and is written to disk only after the user
        ' confirms the save dialog.
        SaveStuff = "<?xml version='1.0' encoding='ISO-8859-1'?>" & vbCrLf
        ' Str puts a leading space before a non-negative number, so record 3 becomes " 3" inside
        ' this comment line and in LEAGUENUMBER below. The later ToString calls add no such space.
        SaveStuff = SaveStuff & "<!-- League " & Str(LeagueBritero.LeagueCurrentRecord) & " " & Trim(LeagueBritero.League.LeagueName) & " File " & TFName & "-->" & vbCrLf
        SaveStuff = SaveStuff & "<LEAGUEDATA>" & vbCrLf
        SaveStuff = SaveStuff & " <LEAGUEYEAR>" & TFName & "</LEAGUEYEAR>" & vbCrLf
        ' The player file name is built from the trimmed Season field. A Season of "ABCD " gives
        ' PLARABCD.XML.
        SaveStuff = SaveStuff & " <PLAYERFILE>PLAR" & LeagueBritero.League.Season.Trim & ".XML</PLAYERFILE>" & vbCrLf
        SaveStuff = SaveStuff & " <LEAGUENUMBER>" & Str(LeagueBritero.LeagueCurrentRecord) & "</LEAGUENUMBER>" & vbCrLf
        ' SecurityElement.Escape replaces &, <, >, " and ' with XML entities, so a league name
        ' containing an ampersand still yields well-formed element text.
        SaveStuff = SaveStuff & " <LEAGUENAME>" & System.Security.SecurityElement.Escape(Trim(LeagueBritero.League.LeagueName)) & "</LEAGUENAME>" & vbCrLf
        ' These three elements and LOCKED are always written with the same literal attribute
        ' values and NO. Nothing in the league record affects them.
        SaveStuff = SaveStuff & " <SALARIES start=""7/1/2007"" end=""7/8/2007"">NO</SALARIES>" & vbCrLf
        SaveStuff = SaveStuff & " <PHASE1 start=""7/10/2007"" end=""7/21/2007"" endmatch=""7/28/2007"">NO</PHASE1>" & vbCrLf
        SaveStuff = SaveStuff & " <PHASE2 start=""8/1/2007"" end=""8/10/2007"">NO</PHASE2>" & vbCrLf
        SaveStuff = SaveStuff & " <LOCKED>NO</LOCKED>" & vbCrLf
        ' All eight division names go through Trim2, and its result is inserted as element text
        ' with no escaping step here.
        SaveStuff = SaveStuff & " <DIVISION1>" & Trim2(LeagueBritero.League.Division1Name) & "</DIVISION1>" & vbCrLf
        SaveStuff = SaveStuff & " <DIVISION2>" & Trim2(LeagueBritero.League.Division2Name) & "</DIVISION2>" & vbCrLf
        SaveStuff = SaveStuff & " <DIVISION3>" & Trim2(LeagueBritero.League.Division3Name) & "</DIVISION3>" & vbCrLf
        SaveStuff = SaveStuff & " <DIVISION4>" & Trim2(LeagueBritero.League.Division4Name) & "</DIVISION4>" & vbCrLf
        SaveStuff = SaveStuff & " <DIVISION5>" & Trim2(LeagueBritero.League.Division5Name) & "</DIVISION5>" & vbCrLf
        SaveStuff = SaveStuff & " <DIVISION6>" & Trim2(LeagueBritero.League.Division6Name) & "</DIVISION6>" & vbCrLf
        SaveStuff = SaveStuff & " <DIVISION7>" & Trim2(LeagueBritero.League.Division7Name) & "</DIVISION7>" & vbCrLf
        SaveStuff = SaveStuff & " <DIVISION8>" & Trim2(LeagueBritero.League.Division8Name) & "</DIVISION8>" & vbCrLf
        ' TextBox1 holds the finished header so the user can see it. The header is printed from
        ' TextBox1.Text once the file is open, which means changing the box contents between these
        ' steps would change what is written.
        TextBox1.Text = SaveStuff
        ' SaveStuff is cleared because its header text now lives in TextBox1.
        SaveStuff = ""
        If HoldFileNum <> 0 Then
            FileClose(HoldFileNum)
        End If

        ' FreeFile returns the next unused file number. It is taken before the dialog, but the
        ' number is only put to use if the user confirms.
        HoldFileNum = FreeFile()

        'Look for file
        TFPath = FilePath & "LEAGUE" & Trim(Str(LeagueBritero.LeagueCurrentRecord)) & "_" & TFName & "_" & LeagueBritero.League.LeagueName.Trim & ".XPL"
        ' The dialog starts in FilePath, proposes the composed name, and lists only files ending
        ' in .XPL.
        sv.InitialDirectory = FilePath
        sv.FileName = TFPath
        sv.Filter = "XPL|*.XPL"
        ' Any result other than OK skips the whole export. No file is opened and the progress bar
        ' and status text are left untouched, while TextBox1 keeps showing the header.
        If sv.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The user's chosen path replaces the composed default, so the written file may have a
            ' different name or folder.
            TFPath = sv.FileName


            ' OpenMode.Output creates the file or truncates an existing one, so re-exporting to
            ' the same path overwrites the earlier export completely.
            FileOpen(HoldFileNum, TFPath, OpenMode.Output, OpenAccess.Write)
            ' Print writes the text without adding a line terminator. Every chunk therefore ends
            ' with its own vbCrLf to keep lines separate.
            Print(HoldFileNum, TextBox1.Text)
            'Get team data and write to file.

            pb.Maximum = 56
            tbTxt.Text = "Writing team data files"
            For CC = 1 To 56
                ' DoEvents lets the form repaint the progress bar and status text between teams,
                ' since the whole export runs on the calling thread.
                Application.DoEvents()
                pb.Value = CC
                ' A dot is appended on every third team: 3, 6, …, 54. That gives 18 dots over the
                ' 56 teams.
                If CC Mod 3 = 0 Then
                    tbTxt.Text &= "."
                End If

                ' Record CC of the team file overwrites the shared TeamBritero.Team buffer, so
                ' every field read below belongs to team CC until the next FileGet.
                FileGet(TeamBritero.TeamNum, TeamBritero.Team, CC)

                ' The team's stored colours are Win32 values (low byte red, then green, then
                ' blue). They are converted and parked in TextBox1's colours, which previews them
                ' and feeds the ToHtml calls below. For example, &H00FF8000 becomes R=0, G=128,
                ' B=255.
                TextBox1.BackColor = System.Drawing.ColorTranslator.FromWin32(TeamBritero.Team.NewKolor)
                TextBox1.ForeColor = System.Drawing.ColorTranslator.FromWin32(TeamBritero.Team.NewKolor2)
                ' The num attribute is the team record number CC, so the reader can match each
                ' TEAMDATA block to TEAMSTATS num and to the team file record.
                SaveStuff = " <TEAMDATA num=""" & CC.ToString & """>" & vbCrLf
                ' A team whose name starts with character code 0 or 32 is treated as an empty
                ' slot. Only an empty TEAMNAME and the closing tag are written for it: no
                ' initials, roster, bids or packages.
                If Asc(Mid(TeamBritero.Team.TeamName, 1, 1)) = 0 Or Asc(Mid(TeamBritero.Team.TeamName, 1, 1)) = 32 Then
                    SaveStuff = SaveStuff & "  <TEAMNAME></TEAMNAME>" & vbCrLf
                Else
                    SaveStuff = SaveStuff & "  <TEAMNAME>" & System.Security.SecurityElement.Escape(TeamBritero.Team.TeamName.Trim) & "</TEAMNAME>" & vbCrLf
                    SaveStuff = SaveStuff & "  <TEAMINITIALS>" & TeamBritero.Team.TeamInitials.Trim & "</TEAMINITIALS>" & vbCrLf
                    ' The helmet uses the same blank-first-character test as the team name. A
                    ' blank helmet still produces an empty HELMET element so the element is
                    ' present for every filled team.
                    If Asc(Mid(TeamBritero.Team.Helmet, 1, 1)) <> 0 And Asc(Mid(TeamBritero.Team.Helmet, 1, 1)) <> 32 Then
                        SaveStuff = SaveStuff & "  <HELMET>" & TeamBritero.Team.Helmet.Trim & "</HELMET>" & vbCrLf
                    Else
                        SaveStuff = SaveStuff & "  <HELMET></HELMET>" & vbCrLf
                    End If
                    SaveStuff = SaveStuff & "  <TEAMNUMBER>" & TeamBritero.Team.TeamNumber.ToString & "</TEAMNUMBER>" & vbCrLf
                    ' ToHtml turns the colour set from the Win32 value into "#RRGGBB" text. The
                    ' earlier example &H00FF8000 is written as #0080FF.
                    SaveStuff = SaveStuff & "  <KOLOR>" & System.Drawing.ColorTranslator.ToHtml(TextBox1.BackColor).ToString.Trim & "</KOLOR>" & vbCrLf
                    SaveStuff = SaveStuff & "  <KOLOR2>" & System.Drawing.ColorTranslator.ToHtml(TextBox1.ForeColor).ToString.Trim & "</KOLOR2>" & vbCrLf
                    ' The weather and turf values go through Str, so each element text starts with
                    ' a space for non-negative numbers; 5 is written as " 5".
                    SaveStuff = SaveStuff & "  <HOT>" & Str(TeamBritero.Team.Hot) & "</HOT>" & vbCrLf
                    SaveStuff = SaveStuff & "  <COLD>" & Str(TeamBritero.Team.Cold) & "</COLD>" & vbCrLf
                    SaveStuff = SaveStuff & "  <PRECIPITATION>" & Str(TeamBritero.Team.Precipitation) & "</PRECIPITATION>" & vbCrLf
                    SaveStuff = SaveStuff & "  <WIND>" & Str(TeamBritero.Team.Wind) & "</WIND>" & vbCrLf
                    SaveStuff = SaveStuff & "  <TURF>" & Str(TeamBritero.Team.Turf) & "</TURF>" & vbCrLf
                    SaveStuff2 = Trim2(TeamBritero.Team.Stadium)
                    SaveStuff = SaveStuff & "  <STADIUM>" & System.Security.SecurityElement.Escape(Trim2(TeamBritero.Team.Stadium)) & "</STADIUM>" & vbCrLf
                    ' The coach name is escaped before being passed to Trimmer together with the
                    ' tag pair. No vbCrLf is appended after Trimmer's result here, unlike the
                    ' literal elements around it.
                    SaveStuff = SaveStuff & "  " & Trimmer(System.Security.SecurityElement.Escape(TeamBritero.Team.Coach), "<COACH>", "</COACH>")
                    ' The stored values are shifted before writing: offense by 1 and defense by 6.
                    ' A stored 0 is written as " 1" for offense and " 6" for defense, including
                    ' Str's leading space.
                    SaveStuff = SaveStuff & "  <INITIALOFFENSE>" & Str(TeamBritero.Team.InitialOffense + 1) & "</INITIALOFFENSE>" & vbCrLf
                    SaveStuff = SaveStuff & "  <INITIALDEFENSE>" & Str(TeamBritero.Team.InitialDefense + 6) & "</INITIALDEFENSE>" & vbCrLf
                    ' TOTALSPENT is always written as 0, whatever the team record holds.
                    SaveStuff = SaveStuff & "  <TOTALSPENT>0</TOTALSPENT>" & vbCrLf
                    'Process Player Data
                    SaveStuff = SaveStuff & "  <PLAYERS>" & vbCrLf
                    ' The roster has slots 1 to 100. Each slot stores either 0 for empty or the
                    ' record number of a player in the player file.
                    For CC2 = 1 To 100
                        'Init Salary to 0
                        If TeamBritero.Team.Players(CC2) = 0 Then
                            SaveStuff = SaveStuff & "      <PLAYERNUMBER SALARY=""0"" NEWSALARY=""0"" STATUS="""">0</PLAYERNUMBER>" & vbCrLf
                        Else
                            ' The roster slot value is used directly as the record number, so a
                            ' slot holding 17 reads player record 17 into the shared Player
                            ' buffer.
                            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(CC2))
                            ' Each player record carries a separate salary and status for leagues
                            ' 1 to 5, and the current league record number picks which pair is
                            ' written. For league 3, Salary3 and League3Status are used. A league
                            ' number outside 1 to 5 matches no Case, so no entry is written for
                            ' that filled slot.
                            Select Case LeagueBritero.LeagueCurrentRecord
                                Case 1
                                    SaveStuff = SaveStuff & "      <PLAYERNUMBER SALARY=""" & Trim2(PlayerBritero2006.Player.Salary1) & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League1Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                                Case 2
                                    SaveStuff = SaveStuff & "      <PLAYERNUMBER SALARY=""" & Trim2(PlayerBritero2006.Player.Salary2) & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League2Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                                Case 3
                                    SaveStuff = SaveStuff & "      <PLAYERNUMBER SALARY=""" & Trim2(PlayerBritero2006.Player.Salary3) & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League3Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                                Case 4
                                    SaveStuff = SaveStuff & "      <PLAYERNUMBER SALARY=""" & Trim2(PlayerBritero2006.Player.Salary4) & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League4Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                                Case 5
                                    SaveStuff = SaveStuff & "      <PLAYERNUMBER SALARY=""" & Trim2(PlayerBritero2006.Player.Salary5) & """ NEWSALARY=""0"" STATUS=""" & PlayerBritero2006.Player.League5Status & """>" & PlayerBritero2006.Player.CodeNumber.Trim & "</PLAYERNUMBER>" & vbCrLf
                            End Select
                        End If
                    Next CC2
                    SaveStuff = SaveStuff & "  </PLAYERS>" & vbCrLf
                    'Do bids a stubb needed for now
                    SaveStuff = SaveStuff & "  <BIDS>" & vbCrLf
                    For CC2 = 1 To 100
                        SaveStuff = SaveStuff & "      <BID amt=""0"" date="""" ends="""" news="""" player="""">0</BID>" & vbCrLf
                    Next CC2
                    SaveStuff = SaveStuff & "  </BIDS>" & vbCrLf
                    'Now the packages
                    SaveStuff = SaveStuff & PlatoonsToXML("opkg1", TeamBritero.Team.OPackage1)
                    SaveStuff = SaveStuff & PlatoonsToXML("opkg2", TeamBritero.Team.OPackage2)
                    SaveStuff = SaveStuff & PlatoonsToXML("opkg3", TeamBritero.Team.OPackage3)
                    SaveStuff = SaveStuff & PlatoonsToXML("opkg4", TeamBritero.Team.OPackage4)
                    SaveStuff = SaveStuff & PlatoonsToXML("opkg5", TeamBritero.Team.OPackage5)

                    SaveStuff = SaveStuff & PlatoonsToXML("dpkg1", TeamBritero.Team.DPackage1)
                    SaveStuff = SaveStuff & PlatoonsToXML("dpkg2", TeamBritero.Team.DPackage2)
                    SaveStuff = SaveStuff & PlatoonsToXML("dpkg3", TeamBritero.Team.DPackage3)
                    SaveStuff = SaveStuff & PlatoonsToXML("dpkg4", TeamBritero.Team.DPackage4)
                    SaveStuff = SaveStuff & PlatoonsToXML("dpkg5", TeamBritero.Team.DPackage5)
                    SaveStuff = SaveStuff & PlatoonsToXML("koret", TeamBritero.Team.KORetPackage)
                    SaveStuff = SaveStuff & PlatoonsToXML("ptret", TeamBritero.Team.PTRetPackage)
                    SaveStuff = SaveStuff & PlatoonsToXML("ko", TeamBritero.Team.KOPackage)
                    SaveStuff = SaveStuff & PlatoonsToXML("pt", TeamBritero.Team.PTPackage)
                    SaveStuff = SaveStuff & PlatoonsToXML("fg", TeamBritero.Team.FieldGoal)

                    'Backups
                    SaveStuff = SaveStuff & PlatoonsToXML("obak", TeamBritero.Team.OBackups)
                    SaveStuff = SaveStuff & PlatoonsToXML("dbak", TeamBritero.Team.DBackups)
                    SaveStuff = SaveStuff & PlatoonsToXML("sbak", TeamBritero.Team.SBackups)
                End If
                ' The closing tag is reached for both empty and filled teams, so every one of the
                ' 56 records yields a complete TEAMDATA element.
                SaveStuff = SaveStuff & " </TEAMDATA>" & vbCrLf
                ' Each team's text is shown in TextBox1 and printed from it, replacing the
                ' previous team's text, so the box ends the pass holding the last team written.
                TextBox1.Text = SaveStuff
                Print(HoldFileNum, TextBox1.Text)
            Next CC

            ' The team stats pass starts. Its opening tag is printed on its own before the loop,
            ' and the matching close is printed after the loop.
            SaveStuff = " <TEAMSTATSDATA>" & vbCrLf
            Print(HoldFileNum, SaveStuff)

            pb.Maximum = 56
            tbTxt.Text = "Writing team stats"
            'Put My Team Stats
            For CC = 1 To 56
                Application.DoEvents()
                pb.Value = CC
                If CC Mod 3 = 0 Then
                    tbTxt.Text &= "."
                End If
                ' The team record is read again only for its initials, and the stats record is
                ' read with the same index CC. Team file record N and stats file record N must
                ' therefore describe the same team.
                FileGet(TeamBritero.TeamNum, TeamBritero.Team, CC)
                FileGet(StatsBritero.TeamStatsNum, StatsBritero.TeamStats, CC)
                SaveStuff = " <TEAMSTATS num=""" & CC.ToString & """>" & vbCrLf
                ' The name comes from the stats record but the initials come from the team record,
                ' so both files feed this block.
                SaveStuff = SaveStuff & "  " & Trimmer(StatsBritero.TeamStats.TeamName, "<TEAMNAME>", "</TEAMNAME>")
                SaveStuff = SaveStuff & "  " & Trimmer(TeamBritero.Team.TeamInitials, "<TEAMINITIALS>", "</TEAMINITIALS>")

                ' Games 0 to 30 are written as 31 OPPONENT and SCORE pairs with no per-game
                ' wrapper. A reader has to pair them by order: the first OPPONENT belongs with the
                ' first SCORE, and so on.
                SaveStuff = SaveStuff & "   <GAMES>" & vbCrLf
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent0, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore0, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent1, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore1, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent2, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore2, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent3, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore3, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent4, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore4, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent5, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore5, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent6, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore6, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent7, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore7, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent8, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore8, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent9, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore9, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent10, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore10, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent11, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore11, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent12, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore12, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent13, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore13, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent14, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore14, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent15, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore15, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent16, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore16, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent17, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore17, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent18, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore18, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent19, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore19, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent20, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore20, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent21, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore21, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent22, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore22, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent23, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore23, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent24, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore24, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent25, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore25, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent26, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore26, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent27, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore27, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent28, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore28, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent29, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore29, "<SCORE>", "</SCORE>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.Opponent30, "<OPPONENT>", "</OPPONENT>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.TeamStats.GameScore30, "<SCORE>", "</SCORE>")

                SaveStuff = SaveStuff & "  </GAMES>" & vbCrLf
                ' From here on, numeric stats use ToString, which adds no leading space, unlike
                ' the Str output in the TEAMDATA section.
                SaveStuff = SaveStuff & "  <GAMESWON>" & StatsBritero.TeamStats.GamesWon.ToString & "</GAMESWON>" & vbCrLf
                SaveStuff = SaveStuff & "  <GAMESLOST>" & StatsBritero.TeamStats.GamesLost.ToString & "</GAMESLOST>" & vbCrLf
                SaveStuff = SaveStuff & "  <GAMESTIED>" & StatsBritero.TeamStats.GamesTied.ToString & "</GAMESTIED>" & vbCrLf
                ' The quarter scores run 1 to 5. The second set is read from the Q1DScore…Q5DScore
                ' fields but written under QD1SCORE…QD5SCORE tags, so tag and field names differ.
                SaveStuff = SaveStuff & "  <Q1SCORE>" & StatsBritero.TeamStats.Q1Score.ToString & "</Q1SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <Q2SCORE>" & StatsBritero.TeamStats.Q2Score.ToString & "</Q2SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <Q3SCORE>" & StatsBritero.TeamStats.Q3Score.ToString & "</Q3SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <Q4SCORE>" & StatsBritero.TeamStats.Q4Score.ToString & "</Q4SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <Q5SCORE>" & StatsBritero.TeamStats.Q5Score.ToString & "</Q5SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <QD1SCORE>" & StatsBritero.TeamStats.Q1DScore.ToString & "</QD1SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <QD2SCORE>" & StatsBritero.TeamStats.Q2DScore.ToString & "</QD2SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <QD3SCORE>" & StatsBritero.TeamStats.Q3DScore.ToString & "</QD3SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <QD4SCORE>" & StatsBritero.TeamStats.Q4DScore.ToString & "</QD4SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <QD5SCORE>" & StatsBritero.TeamStats.Q5DScore.ToString & "</QD5SCORE>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFRUSHES>" & StatsBritero.TeamStats.OffRushes.ToString & "</OFFRUSHES>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFRUSHINGYARDS>" & StatsBritero.TeamStats.OffRushingYards.ToString & "</OFFRUSHINGYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFRUSHINGTDS>" & StatsBritero.TeamStats.OffRushingTDs.ToString & "</OFFRUSHINGTDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFRUSHINGLONG>" & StatsBritero.TeamStats.OffRushingLong.ToString & "</OFFRUSHINGLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSATTEMPTS>" & StatsBritero.TeamStats.OffPassAttempts.ToString & "</OFFPASSATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSCOMPLETIONS>" & StatsBritero.TeamStats.OffPassCompletions.ToString & "</OFFPASSCOMPLETIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSYARDS>" & StatsBritero.TeamStats.OffPassYards.ToString & "</OFFPASSYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSINTERCEPTIONS>" & StatsBritero.TeamStats.OffPassInterceptions.ToString & "</OFFPASSINTERCEPTIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSTDS>" & StatsBritero.TeamStats.OffPassTDs.ToString & "</OFFPASSTDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSLONG>" & StatsBritero.TeamStats.OffPassLong.ToString & "</OFFPASSLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSSACKED>" & StatsBritero.TeamStats.OffPassSacked.ToString & "</OFFPASSSACKED>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFPASSSACKEDYARDS>" & StatsBritero.TeamStats.OffPassSackedYards.ToString & "</OFFPASSSACKEDYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFFGATTEMPTS>" & StatsBritero.TeamStats.OffFGAttempts.ToString & "</OFFFGATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFFGMADE>" & StatsBritero.TeamStats.OffFGMade.ToString & "</OFFFGMADE>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFFGLONG>" & StatsBritero.TeamStats.OffFGLong.ToString & "</OFFFGLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFXPATTEMPTS>" & StatsBritero.TeamStats.OffXPAttempts.ToString & "</OFFXPATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFXPMADE>" & StatsBritero.TeamStats.OffXPMade.ToString & "</OFFXPMADE>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTS>" & StatsBritero.TeamStats.Punts.ToString & "</PUNTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTYARDS>" & StatsBritero.TeamStats.PuntYards.ToString & "</PUNTYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTLONG>" & StatsBritero.TeamStats.PuntLong.ToString & "</PUNTLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTSBLOCKED>" & StatsBritero.TeamStats.PuntsBlocked.ToString & "</PUNTSBLOCKED>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTSFAIRCAUGHT>" & StatsBritero.TeamStats.PuntsFairCaught.ToString & "</PUNTSFAIRCAUGHT>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTTOUCHBACKS>" & StatsBritero.TeamStats.PuntTouchbacks.ToString & "</PUNTTOUCHBACKS>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTSIN20>" & StatsBritero.TeamStats.PuntsIn20.ToString & "</PUNTSIN20>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTSRETURNED>" & StatsBritero.TeamStats.PuntsReturned.ToString & "</PUNTSRETURNED>" & vbCrLf
                SaveStuff = SaveStuff & "  <PUNTRETURNYARDS>" & StatsBritero.TeamStats.PuntReturnYards.ToString & "</PUNTRETURNYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFRUSHES>" & StatsBritero.TeamStats.DefRushes.ToString & "</DEFRUSHES>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFRUSHINGYARDS>" & StatsBritero.TeamStats.DefRushingYards.ToString & "</DEFRUSHINGYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFRUSHINGTDS>" & StatsBritero.TeamStats.DefRushingTDs.ToString & "</DEFRUSHINGTDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFRUSHINGLONG>" & StatsBritero.TeamStats.DefRushingLong.ToString & "</DEFRUSHINGLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSATTEMPTS>" & StatsBritero.TeamStats.DefPassAttempts.ToString & "</DEFPASSATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSCOMPLETIONS>" & StatsBritero.TeamStats.DefPassCompletions.ToString & "</DEFPASSCOMPLETIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSYARDS>" & StatsBritero.TeamStats.DefPassYards.ToString & "</DEFPASSYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSINTERCEPTIONS>" & StatsBritero.TeamStats.DefPassInterceptions.ToString & "</DEFPASSINTERCEPTIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSTDS>" & StatsBritero.TeamStats.DefPassTDs.ToString & "</DEFPASSTDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSLONG>" & StatsBritero.TeamStats.DefPassLong.ToString & "</DEFPASSLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSSACKED>" & StatsBritero.TeamStats.DefPassSacked.ToString & "</DEFPASSSACKED>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPASSSACKEDYARDS>" & StatsBritero.TeamStats.DefPassSackedYards.ToString & "</DEFPASSSACKEDYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFFUMBLES>" & StatsBritero.TeamStats.OffFumbles.ToString & "</OFFFUMBLES>" & vbCrLf
                SaveStuff = SaveStuff & "  <OFFFUMBLESLOST>" & StatsBritero.TeamStats.OffFumblesLost.ToString & "</OFFFUMBLESLOST>" & vbCrLf
                SaveStuff = SaveStuff & "  <MATCHUPS>" & StatsBritero.TeamStats.Matchups.ToString & "</MATCHUPS>" & vbCrLf
                SaveStuff = SaveStuff & "  <MATCHUPSWON>" & StatsBritero.TeamStats.MatchupsWon.ToString & "</MATCHUPSWON>" & vbCrLf
                SaveStuff = SaveStuff & "  <INTERCEPTIONS>" & StatsBritero.TeamStats.Interceptions.ToString & "</INTERCEPTIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <INTERCEPTIONYARDS>" & StatsBritero.TeamStats.InterceptionYards.ToString & "</INTERCEPTIONYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <FORCEDFUMBLES>" & StatsBritero.TeamStats.ForcedFumbles.ToString & "</FORCEDFUMBLES>" & vbCrLf
                SaveStuff = SaveStuff & "  <FUMBLESRECOVERED>" & StatsBritero.TeamStats.FumblesRecovered.ToString & "</FUMBLESRECOVERED>" & vbCrLf
                SaveStuff = SaveStuff & "  <FUMBLEYARDS>" & StatsBritero.TeamStats.FumbleYards.ToString & "</FUMBLEYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <SACKS>" & StatsBritero.TeamStats.Sacks.ToString & "</SACKS>" & vbCrLf
                SaveStuff = SaveStuff & "  <SACKYARDS>" & StatsBritero.TeamStats.SackYards.ToString & "</SACKYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <PASSESDEFENDED>" & StatsBritero.TeamStats.PassesDefended.ToString & "</PASSESDEFENDED>" & vbCrLf
                SaveStuff = SaveStuff & "  <KORETURNS>" & StatsBritero.TeamStats.KOReturns.ToString & "</KORETURNS>" & vbCrLf
                SaveStuff = SaveStuff & "  <KORETURNYARDS>" & StatsBritero.TeamStats.KOReturnYards.ToString & "</KORETURNYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <KOTDS>" & StatsBritero.TeamStats.KOTDs.ToString & "</KOTDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <KOLONG>" & StatsBritero.TeamStats.KOLong.ToString & "</KOLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFKORETURNS>" & StatsBritero.TeamStats.DefKOReturns.ToString & "</DEFKORETURNS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFKORETURNYARDS>" & StatsBritero.TeamStats.DefKOReturnYards.ToString & "</DEFKORETURNYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFKOTDS>" & StatsBritero.TeamStats.DefKOTDs.ToString & "</DEFKOTDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFKOLONG>" & StatsBritero.TeamStats.DefKOLong.ToString & "</DEFKOLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <PTRETURNS>" & StatsBritero.TeamStats.PTReturns.ToString & "</PTRETURNS>" & vbCrLf
                SaveStuff = SaveStuff & "  <PTFAIRCATCHES>" & StatsBritero.TeamStats.PTFairCatches.ToString & "</PTFAIRCATCHES>" & vbCrLf
                SaveStuff = SaveStuff & "  <PTRETURNYARDS>" & StatsBritero.TeamStats.PTReturnYards.ToString & "</PTRETURNYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <PTTDS>" & StatsBritero.TeamStats.PTTDs.ToString & "</PTTDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <PTLONG>" & StatsBritero.TeamStats.PTLong.ToString & "</PTLONG>" & vbCrLf
                SaveStuff = SaveStuff & "  <FIRSTDOWNSRUSHING>" & StatsBritero.TeamStats.FirstDownsRushing.ToString & "</FIRSTDOWNSRUSHING>" & vbCrLf
                SaveStuff = SaveStuff & "  <FIRSTDOWNSPASSING>" & StatsBritero.TeamStats.FirstDownsPassing.ToString & "</FIRSTDOWNSPASSING>" & vbCrLf
                SaveStuff = SaveStuff & "  <FIRSTDOWNSPENALTY>" & StatsBritero.TeamStats.FirstDownsPenalty.ToString & "</FIRSTDOWNSPENALTY>" & vbCrLf
                SaveStuff = SaveStuff & "  <PENALTIES>" & StatsBritero.TeamStats.Penalties.ToString & "</PENALTIES>" & vbCrLf
                SaveStuff = SaveStuff & "  <PENALTYYARDS>" & StatsBritero.TeamStats.PenaltyYards.ToString & "</PENALTYYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <TIMEOFPOSSESSION>" & StatsBritero.TeamStats.TimeOfPossession.ToString & "</TIMEOFPOSSESSION>" & vbCrLf
                SaveStuff = SaveStuff & "  <THIRDDOWNCONVERSIONS>" & StatsBritero.TeamStats.ThirdDownConversions.ToString & "</THIRDDOWNCONVERSIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <THIRDDOWNATTEMPTS>" & StatsBritero.TeamStats.ThirdDownAttempts.ToString & "</THIRDDOWNATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <FOURTHDOWNCONVERSIONS>" & StatsBritero.TeamStats.FourthDownConversions.ToString & "</FOURTHDOWNCONVERSIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <FOURTHDOWNATTEMPTS>" & StatsBritero.TeamStats.FourthDownAttempts.ToString & "</FOURTHDOWNATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFFIRSTDOWNSRUSHING>" & StatsBritero.TeamStats.DefFirstDownsRushing.ToString & "</DEFFIRSTDOWNSRUSHING>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFFIRSTDOWNSPASSING>" & StatsBritero.TeamStats.DefFirstDownsPassing.ToString & "</DEFFIRSTDOWNSPASSING>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFFIRSTDOWNSPENALTY>" & StatsBritero.TeamStats.DefFirstDownsPenalty.ToString & "</DEFFIRSTDOWNSPENALTY>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPENALTIES>" & StatsBritero.TeamStats.DefPenalties.ToString & "</DEFPENALTIES>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFPENALTYYARDS>" & StatsBritero.TeamStats.DefPenaltyYards.ToString & "</DEFPENALTYYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFTHIRDDOWNCONVERSIONS>" & StatsBritero.TeamStats.DefThirdDownConversions.ToString & "</DEFTHIRDDOWNCONVERSIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFTHIRDDOWNATTEMPTS>" & StatsBritero.TeamStats.DefThirdDownAttempts.ToString & "</DEFTHIRDDOWNATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFFOURTHDOWNCONVERSIONS>" & StatsBritero.TeamStats.DefFourthDownConversions.ToString & "</DEFFOURTHDOWNCONVERSIONS>" & vbCrLf
                SaveStuff = SaveStuff & "  <DEFFOURTHDOWNATTEMPTS>" & StatsBritero.TeamStats.DefFourthDownAttempts.ToString & "</DEFFOURTHDOWNATTEMPTS>" & vbCrLf
                ' The five play-type counters close each team stats block, followed by the closing
                ' tag and a single Print for the whole block.
                SaveStuff = SaveStuff & "  <PLAYTYPE0>" & StatsBritero.TeamStats.PlayType0.ToString & "</PLAYTYPE0>" & vbCrLf
                SaveStuff = SaveStuff & "  <PLAYTYPE1>" & StatsBritero.TeamStats.PlayType1.ToString & "</PLAYTYPE1>" & vbCrLf
                SaveStuff = SaveStuff & "  <PLAYTYPE2>" & StatsBritero.TeamStats.PlayType2.ToString & "</PLAYTYPE2>" & vbCrLf
                SaveStuff = SaveStuff & "  <PLAYTYPE3>" & StatsBritero.TeamStats.PlayType3.ToString & "</PLAYTYPE3>" & vbCrLf
                SaveStuff = SaveStuff & "  <PLAYTYPE4>" & StatsBritero.TeamStats.PlayType4.ToString & "</PLAYTYPE4>" & vbCrLf
                SaveStuff = SaveStuff & " </TEAMSTATS>" & vbCrLf
                Print(HoldFileNum, SaveStuff)
            Next CC

            ' The team stats close and the player stats open are combined and written in one
            ' Print.
            SaveStuff = " </TEAMSTATSDATA>" & vbCrLf
            SaveStuff = SaveStuff & " <PLAYERSTATSDATA>" & vbCrLf
            Print(HoldFileNum, SaveStuff)

            ' The player pass length comes from StatsCompLast instead of a fixed 56. If
            ' StatsCompLast is 0 the loop body never runs and only the section tags are written.
            ' CC is a Short, so this bound must stay within 32767.
            pb.Maximum = CInt(StatsBritero.StatsCompLast)
            tbTxt.Text = "Writing player stats"
            For CC = 1 To StatsBritero.StatsCompLast
                Application.DoEvents()
                ' Record CC of the player stats file overwrites the shared StatsComp buffer. Each
                ' block therefore reflects exactly one record, in record order.
                FileGet(StatsBritero.StatsCompNum, StatsBritero.StatsComp, CC)
                pb.Value = CC
                If CC Mod 3 = 0 Then
                    ' Unlike the earlier passes, the status text is replaced with the current
                    ' count every third record instead of gaining dots. Record 9 shows "Writing
                    ' player stats 9".
                    tbTxt.Text = "Writing player stats " & CC.ToString
                End If
                ' The num attribute is the stats record number. The player's own code is written
                ' separately as CODENUMBER at the end of the block.
                SaveStuff = "  <PLAYERSTATS num=""" & CC.ToString & """>" & vbCrLf
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.StatsComp.PlayerName, "<PLAYERNAME>", "</PLAYERNAME>")
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.StatsComp.TeamInitials, "<TEAMINITIALS>", "</TEAMINITIALS>")
                SaveStuff = SaveStuff & "   <RUSHES>" & StatsBritero.StatsComp.Rushes.ToString & "</RUSHES>" & vbCrLf
                SaveStuff = SaveStuff & "   <RUSHINGYARDS>" & StatsBritero.StatsComp.RushingYards.ToString & "</RUSHINGYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <RUSHINGTDS>" & StatsBritero.StatsComp.RushingTDs.ToString & "</RUSHINGTDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <RUSHINGLONG>" & StatsBritero.StatsComp.RushingLong.ToString & "</RUSHINGLONG>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSATTEMPTS>" & StatsBritero.StatsComp.PassAttempts.ToString & "</PASSATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSATTEMPTS>" & StatsBritero.StatsComp.PassAttempts.ToString & "</PASSATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSCOMPLETIONS>" & StatsBritero.StatsComp.PassCompletions.ToString & "</PASSCOMPLETIONS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSYARDS>" & StatsBritero.StatsComp.PassYards.ToString & "</PASSYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSINTERCEPTIONS>" & StatsBritero.StatsComp.PassInterceptions.ToString & "</PASSINTERCEPTIONS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSTDS>" & StatsBritero.StatsComp.PassTDs.ToString & "</PASSTDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSLONG>" & StatsBritero.StatsComp.PassLong.ToString & "</PASSLONG>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSSACKED>" & StatsBritero.StatsComp.PassSacked.ToString & "</PASSSACKED>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSSACKEDYARDS>" & StatsBritero.StatsComp.PassSackedYards.ToString & "</PASSSACKEDYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <RECEPTIONS>" & StatsBritero.StatsComp.Receptions.ToString & "</RECEPTIONS>" & vbCrLf
                SaveStuff = SaveStuff & "   <RECEPTIONYARDS>" & StatsBritero.StatsComp.ReceptionYards.ToString & "</RECEPTIONYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <RECEPTIONTDS>" & StatsBritero.StatsComp.ReceptionTDs.ToString & "</RECEPTIONTDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <RECEPTIONLONG>" & StatsBritero.StatsComp.ReceptionLong.ToString & "</RECEPTIONLONG>" & vbCrLf
                SaveStuff = SaveStuff & "   <FUMBLES>" & StatsBritero.StatsComp.Fumbles.ToString & "</FUMBLES>" & vbCrLf
                SaveStuff = SaveStuff & "   <FUMBLESLOST>" & StatsBritero.StatsComp.FumblesLost.ToString & "</FUMBLESLOST>" & vbCrLf
                SaveStuff = SaveStuff & "   <MATCHUPSO>" & StatsBritero.StatsComp.MatchupsO.ToString & "</MATCHUPSO>" & vbCrLf
                SaveStuff = SaveStuff & "   <MATCHUPSOWON>" & StatsBritero.StatsComp.MatchupsOWon.ToString & "</MATCHUPSOWON>" & vbCrLf
                SaveStuff = SaveStuff & "   <MATCHUPSD>" & StatsBritero.StatsComp.MatchupsD.ToString & "</MATCHUPSD>" & vbCrLf
                SaveStuff = SaveStuff & "   <MATCHUPSDWON>" & StatsBritero.StatsComp.MatchupsDWon.ToString & "</MATCHUPSDWON>" & vbCrLf
                SaveStuff = SaveStuff & "   <MATCHUPSS>" & StatsBritero.StatsComp.MatchupsS.ToString & "</MATCHUPSS>" & vbCrLf
                SaveStuff = SaveStuff & "   <MATCHUPSSWON>" & StatsBritero.StatsComp.MatchupsSWon.ToString & "</MATCHUPSSWON>" & vbCrLf
                SaveStuff = SaveStuff & "   <INTERCEPTIONS>" & StatsBritero.StatsComp.Interceptions.ToString & "</INTERCEPTIONS>" & vbCrLf
                SaveStuff = SaveStuff & "   <INTERCEPTIONYARDS>" & StatsBritero.StatsComp.InterceptionYards.ToString & "</INTERCEPTIONYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <FORCEDFUMBLES>" & StatsBritero.StatsComp.ForcedFumbles.ToString & "</FORCEDFUMBLES>" & vbCrLf
                SaveStuff = SaveStuff & "   <FUMBLESRECOVERED>" & StatsBritero.StatsComp.FumblesRecovered.ToString & "</FUMBLESRECOVERED>" & vbCrLf
                SaveStuff = SaveStuff & "   <FUMBLEYARDS>" & StatsBritero.StatsComp.FumbleYards.ToString & "</FUMBLEYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <SACKS>" & StatsBritero.StatsComp.Sacks.ToString & "</SACKS>" & vbCrLf
                SaveStuff = SaveStuff & "   <SACKYARDS>" & StatsBritero.StatsComp.SackYards.ToString & "</SACKYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PASSESDEFENDED>" & StatsBritero.StatsComp.PassesDefended.ToString & "</PASSESDEFENDED>" & vbCrLf
                SaveStuff = SaveStuff & "   <RETURNTDS>" & StatsBritero.StatsComp.ReturnTDs.ToString & "</RETURNTDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <STUFFS>" & StatsBritero.StatsComp.Stuffs.ToString & "</STUFFS>" & vbCrLf
                ' Field goals are split into distance bands, each with an attempts and a made
                ' count, followed by the longest field goal.
                SaveStuff = SaveStuff & "   <FGATTEMPTS30>" & StatsBritero.StatsComp.FGAttempts30.ToString & "</FGATTEMPTS30>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGMADE30>" & StatsBritero.StatsComp.FGMade30.ToString & "</FGMADE30>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGATTEMPTS40>" & StatsBritero.StatsComp.FGAttempts40.ToString & "</FGATTEMPTS40>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGMADE40>" & StatsBritero.StatsComp.FGMade40.ToString & "</FGMADE40>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGATTEMPTS50>" & StatsBritero.StatsComp.FGAttempts50.ToString & "</FGATTEMPTS50>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGMADE50>" & StatsBritero.StatsComp.FGMade50.ToString & "</FGMADE50>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGATTEMPTS50PLUS>" & StatsBritero.StatsComp.FGAttempts50Plus.ToString & "</FGATTEMPTS50PLUS>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGMADE50PLUS>" & StatsBritero.StatsComp.FGMade50Plus.ToString & "</FGMADE50PLUS>" & vbCrLf
                SaveStuff = SaveStuff & "   <FGLONG>" & StatsBritero.StatsComp.FGLong.ToString & "</FGLONG>" & vbCrLf
                SaveStuff = SaveStuff & "   <XPATTEMPTS>" & StatsBritero.StatsComp.XPAttempts.ToString & "</XPATTEMPTS>" & vbCrLf
                SaveStuff = SaveStuff & "   <XPMADE>" & StatsBritero.StatsComp.XPMade.ToString & "</XPMADE>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTS>" & StatsBritero.StatsComp.Punts.ToString & "</PUNTS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTYARDS>" & StatsBritero.StatsComp.PuntYards.ToString & "</PUNTYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTLONG>" & StatsBritero.StatsComp.PuntLong.ToString & "</PUNTLONG>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTSBLOCKED>" & StatsBritero.StatsComp.PuntsBlocked.ToString & "</PUNTSBLOCKED>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTTOUCHBACKS>" & StatsBritero.StatsComp.PuntTouchbacks.ToString & "</PUNTTOUCHBACKS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTSFAIRCAUGHT>" & StatsBritero.StatsComp.PuntsFairCaught.ToString & "</PUNTSFAIRCAUGHT>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTSRETURNED>" & StatsBritero.StatsComp.PuntsReturned.ToString & "</PUNTSRETURNED>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTRETURNYARDS>" & StatsBritero.StatsComp.PuntReturnYards.ToString & "</PUNTRETURNYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PUNTSIN20>" & StatsBritero.StatsComp.PuntsIn20.ToString & "</PUNTSIN20>" & vbCrLf
                SaveStuff = SaveStuff & "   <KORETURNS>" & StatsBritero.StatsComp.KOReturns.ToString & "</KORETURNS>" & vbCrLf
                SaveStuff = SaveStuff & "   <KORETURNYARDS>" & StatsBritero.StatsComp.KOReturnYards.ToString & "</KORETURNYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <KOTDS>" & StatsBritero.StatsComp.KOTDs.ToString & "</KOTDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <KOLONG>" & StatsBritero.StatsComp.KOLong.ToString & "</KOLONG>" & vbCrLf
                SaveStuff = SaveStuff & "   <PTRETURNS>" & StatsBritero.StatsComp.PTReturns.ToString & "</PTRETURNS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PTFAIRCATCHES>" & StatsBritero.StatsComp.PTFairCatches.ToString & "</PTFAIRCATCHES>" & vbCrLf
                SaveStuff = SaveStuff & "   <PTRETURNYARDS>" & StatsBritero.StatsComp.PTReturnYards.ToString & "</PTRETURNYARDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PTTDS>" & StatsBritero.StatsComp.PTTDs.ToString & "</PTTDS>" & vbCrLf
                SaveStuff = SaveStuff & "   <PTLONG>" & StatsBritero.StatsComp.PTLong.ToString & "</PTLONG>" & vbCrLf
                SaveStuff = SaveStuff & "   <INTHEGAME>" & StatsBritero.StatsComp.InTheGame.ToString & "</INTHEGAME>" & vbCrLf
                SaveStuff = SaveStuff & "   <GAMESPLAYED>" & StatsBritero.StatsComp.GamesPlayed.ToString & "</GAMESPLAYED>" & vbCrLf
                ' CODENUMBER goes through Trimmer like the name and initials, making it the last
                ' element before the block closes.
                SaveStuff = SaveStuff & "   " & Trimmer(StatsBritero.StatsComp.CodeNumber, "<CODENUMBER>", "</CODENUMBER>")
                SaveStuff = SaveStuff & "  </PLAYERSTATS>" & vbCrLf
                Print(HoldFileNum, SaveStuff)
            Next CC

            ' The final chunk closes the player stats section and the root LEAGUEDATA element, so
            ' the file is well-formed only if every pass ran to completion.
            SaveStuff = " </PLAYERSTATSDATA>" & vbCrLf
            SaveStuff = SaveStuff & "</LEAGUEDATA>" & vbCrLf
            ' TextBox1 ends up showing only these closing tags once the export finishes.
            TextBox1.Text = SaveStuff
            Print(HoldFileNum, TextBox1.Text)
            ' FileClose flushes the output and releases the file number obtained from FreeFile.
            FileClose(HoldFileNum)
            ' The progress bar is reset to 0 and the status text reports completion. Both reach
            ' the user only on the confirmed-save path.
            pb.Value = 0
            tbTxt.Text = "Task completed"
        End If
    End Sub

End Module
