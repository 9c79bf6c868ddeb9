Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.IO
Imports System.Math
Partial Module TheStuff

    ''' <summary>
    ''' ImportAll loads the league file named by IEPlatoonBritero.IEPlatoonFile. It writes the current
    ''' league record, every player record, team records 1 to 56, and rebuilt team and player stats
    ''' files. The status text and bar show progress. It exits early if the file fails to load, if
    ''' the league number differs, or if a roster fills up.
    ''' </summary>
    Sub ImportAll(ByVal tbTxt As ToolStripTextBox, ByVal pb As ToolStripProgressBar)
        ' i walks record numbers in each pass, and i2 walks roster slots and platoon positions
        ' inside one team. Several loops reuse both, and each loop sets them afresh, so no loop
        ' depends on a value left by an earlier one.
        Dim i, i2 As Short
        Dim sName As String
        Dim sCard As String
        Dim sCode() As String
        ' g and xx track the roster slot being filled. xxx scans player records for a linked card.
        ' playerNumber holds the record number found for a code, and playerCount records whether
        ' that record was claimed for the current entry.
        Dim xx, g, xxx, playerCount, playerNumber As Short
        Dim charlie As Boolean
        Dim spacer As String
        ' One XmlDocument holds the whole file in memory for the rest of the sub. Every read below
        ' is an absolute XPath query from the root and is evaluated again each time it runs, so
        ' the same node is often located more than once.
        Dim doc As New Xml.XmlDocument
        sName = ""
        charlie = False
        spacer = " "
        ' sCode runs from 0 to 3000 and is filled by player record number, so more than 3000
        ' player records raise IndexOutOfRangeException in the code-array loop. The loop counters
        ' are Short, so counts above 32767 overflow. Slot 0 is never filled.
        ReDim sCode(3000)
        Try
            ' A file that is missing or is not well-formed XML shows the error and exits before
            ' anything is read or written.
            doc.Load(IEPlatoonBritero.IEPlatoonFile)
        Catch xe As Exception
            ' The message is the exception's own text. At this point no league, player, team or
            ' stats record has been read or changed.
            MsgBox(xe.Message)
            Exit Sub
        End Try
        'get league
        FileGet(LeagueBritero.LeagueNum, LeagueBritero.League, LeagueBritero.LeagueCurrentRecord)
        ' Each pass sets its own starting text and then appends dots or replaces the text. The box
        ' therefore shows only the pass that is running.
        tbTxt.Text = "Make player code array"
        ' Maximum must be set before Value rises to it, because a ProgressBar Value above Maximum
        ' raises ArgumentOutOfRangeException. With a PlayerLastRecord of 0 the loop body never
        ' runs and no code is stored in sCode.
        pb.Maximum = PlayerBritero2006.PlayerLastRecord
        ' sCode(i) holds the trimmed CodeNumber of player record i. Every roster and platoon
        ' lookup below goes through this array via FindPlayerFromCode.
        For i = 1 To PlayerBritero2006.PlayerLastRecord
            ' DoEvents lets the form repaint the bar and status text, and it also handles other
            ' user input while the import runs.
            Application.DoEvents()
            ' Value follows i, so the bar is full when the last player record has been read.
            pb.Value = i
            ' One dot is added per 50 records, so 1000 player records show 20 dots.
            If (i Mod 50) = 0 Then tbTxt.Text &= "."
            ' FileGet fills the shared PlayerBritero2006.Player structure, so after this loop it
            ' holds the last record read. Only CodeNumber is taken from it here.
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, i)
            sCode(i) = PlayerBritero2006.Player.CodeNumber.Trim
        Next i
        ' This import sets only some fields of the league record read before the player loop; the
        ' whole record is written back below, so every other field keeps its stored value.
        ' SelectSingleNode returns Nothing for a missing node, and InnerText then throws. The
        ' empty Catch stops at the first missing DIVISION node. Names set before it are kept, and
        ' the later ones stay as read from the league record.
        Try
            ' These assignments change only the league record held in memory. Nothing reaches the
            ' league file until the FilePut that follows the league number check, so a failure
            ' before that check leaves the stored league record as it was.
            LeagueBritero.League.Division1Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION1").InnerText.Trim
            LeagueBritero.League.Division2Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION2").InnerText.Trim
            LeagueBritero.League.Division3Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION3").InnerText.Trim
            LeagueBritero.League.Division4Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION4").InnerText.Trim
            LeagueBritero.League.Division5Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION5").InnerText.Trim
            LeagueBritero.League.Division6Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION6").InnerText.Trim
            LeagueBritero.League.Division7Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION7").InnerText.Trim
            LeagueBritero.League.Division8Name = doc.SelectSingleNode("/LEAGUEDATA/DIVISION8").InnerText.Trim
        Catch ex As Exception
        End Try
        ' Team names are read outside any Try, so TEAMDATA[1] to TEAMDATA[56] must each have a
        ' TEAMNAME child; a missing one raises NullReferenceException out of ImportAll. XPath
        ' positions start at 1, so Team0Name comes from TEAMDATA[1] and Team55Name from
        ' TEAMDATA[56].
        LeagueBritero.League.Team0Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[1]/TEAMNAME").InnerText.Trim
        ' All 56 names go into the league record even when a TEAMNAME is empty. That empty text is
        ' stored here as it is, while the team record for that slot is blanked in the specs pass
        ' below.
        LeagueBritero.League.Team1Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[2]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team2Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[3]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team3Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[4]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team4Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[5]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team5Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[6]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team6Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[7]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team7Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[8]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team8Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[9]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team9Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[10]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team10Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[11]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team11Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[12]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team12Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[13]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team13Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[14]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team14Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[15]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team15Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[16]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team16Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[17]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team17Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[18]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team18Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[19]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team19Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[20]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team20Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[21]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team21Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[22]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team22Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[23]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team23Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[24]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team24Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[25]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team25Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[26]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team26Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[27]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team27Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[28]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team28Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[29]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team29Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[30]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team30Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[31]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team31Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[32]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team32Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[33]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team33Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[34]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team34Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[35]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team35Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[36]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team36Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[37]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team37Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[38]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team38Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[39]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team39Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[40]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team40Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[41]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team41Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[42]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team42Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[43]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team43Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[44]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team44Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[45]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team45Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[46]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team46Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[47]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team47Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[48]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team48Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[49]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team49Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[50]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team50Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[51]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team51Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[52]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team52Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[53]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team53Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[54]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team54Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[55]/TEAMNAME").InnerText.Trim
        ' No TeamNName field past Team55Name is set. This matches the 56 team records that every
        ' team loop below reads and writes.
        LeagueBritero.League.Team55Name = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[56]/TEAMNAME").InnerText.Trim
        ' A league number that differs from the current record stops the import here, before any
        ' player, team or stats record is changed. Val turns text that does not start with a
        ' number into 0.
        If Val(doc.SelectSingleNode("/LEAGUEDATA/LEAGUENUMBER").InnerText.Trim) <> LeagueBritero.LeagueCurrentRecord Then
            ' LEAGUENAME is read only in this branch. A file without it still imports when the
            ' numbers match, but it throws NullReferenceException when they differ.
            MsgBox("This file was made for league " & doc.SelectSingleNode("/LEAGUEDATA/LEAGUENAME").InnerText.Trim & " " & doc.SelectSingleNode("/LEAGUEDATA/LEAGUENUMBER").InnerText.Trim)
            ' Reading the record again throws away the division and team names set above. They
            ' were changed only in memory, because the league FilePut has not run yet.
            FileGet(LeagueBritero.LeagueNum, LeagueBritero.League, LeagueBritero.LeagueCurrentRecord)
            ' Leaving here changes nothing on disk, since the league record in memory has just
            ' been reloaded from the file.
            Exit Sub
        End If
        'save new league
        FilePut(LeagueBritero.LeagueNum, LeagueBritero.League, LeagueBritero.LeagueCurrentRecord)
        'release all players from this league
        pb.Maximum = PlayerBritero2006.PlayerLastRecord
        ' In the current league's slots, every player record gets status "A" and salary "0", so
        ' the roster pass starts from a fully released league. Only leagues 1 to 5 have slots; for
        ' any other league number the records are written back unchanged. sCode is refilled from
        ' the same reads.
        tbTxt.Text = "Releasing all players"
        ' From this pass on, each record is written as soon as it is handled and nothing is rolled
        ' back. An exception in a later pass leaves this league's player records released while
        ' the teams and stats files are only partly rebuilt.
        For i = 1 To PlayerBritero2006.PlayerLastRecord
            Application.DoEvents()
            ' This pass adds one dot per 100 records, half the rate of the first pass, so 1000
            ' records add 10 dots.
            If (i Mod 100) = 0 Then tbTxt.Text &= "."
            pb.Value = i
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, i)
            sCode(i) = PlayerBritero2006.Player.CodeNumber.Trim
            ' Each league number from 1 to 5 has its own status and salary pair in a player
            ' record. The same player can therefore be taken in one league and free in another,
            ' and only the pair for the current league is touched.
            Select Case LeagueBritero.LeagueCurrentRecord
                Case 1
                    PlayerBritero2006.Player.League1Status = "A"
                    ' The text "0" is assigned as it is. Under Option Strict Off it is converted
                    ' implicitly if the salary field is not a string.
                    PlayerBritero2006.Player.Salary1 = "0"
                Case 2
                    PlayerBritero2006.Player.League2Status = "A"
                    PlayerBritero2006.Player.Salary2 = "0"
                Case 3
                    PlayerBritero2006.Player.League3Status = "A"
                    PlayerBritero2006.Player.Salary3 = "0"
                Case 4
                    PlayerBritero2006.Player.League4Status = "A"
                    PlayerBritero2006.Player.Salary4 = "0"
                Case 5
                    PlayerBritero2006.Player.League5Status = "A"
                    PlayerBritero2006.Player.Salary5 = "0"
            End Select
            FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, i)
        Next i
        pb.Maximum = 56
        tbTxt.Text = "Setting team specs"
        ' Team record i pairs with TEAMDATA[i]. So record 1 takes TEAMDATA[1], the same node whose
        ' name went into Team0Name above.
        For i = 1 To 56
            Application.DoEvents()
            ' A dot every fifth team gives 11 dots for 56 teams, at teams 5, 10 and so on up to
            ' 55.
            If (i Mod 5) = 0 Then tbTxt.Text &= "."
            pb.Value = i
            ' An empty TEAMNAME marks an unused team. The node itself must still exist, since
            ' InnerText on a missing node throws. The roster pass below uses the same test.
            If doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/TEAMNAME").InnerText.Trim <> "" Then
                ' The stored record is read first, so any field this branch does not set keeps its
                ' value. The roster and the 18 platoon arrays are set later, in the roster pass.
                FileGet(TeamBritero.TeamNum, TeamBritero.Team, i)
                ' Every child read in this branch must exist for a named team, or InnerText on
                ' Nothing throws. By then the earlier teams have already been written and the
                ' player records already released.
                TeamBritero.Team.TeamName = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/TEAMNAME").InnerText.Trim
                TeamBritero.Team.TeamInitials = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/TEAMINITIALS").InnerText.Trim
                TeamBritero.Team.Helmet = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/HELMET").InnerText.Trim
                ' KOLOR holds an HTML color text. FromHtml parses it, and ToWin32 packs it as a
                ' Win32 color value with red in the low byte. So "#FF0000" is stored as 255 and
                ' "#0000FF" as 16711680.
                TeamBritero.Team.NewKolor = ColorTranslator.ToWin32(ColorTranslator.FromHtml(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/KOLOR").InnerText.Trim))
                ' KOLOR2 is converted the same way. ColorTranslator.FromHtml also accepts named
                ' colors, so "Red" is stored as 255. Text it cannot parse raises an exception that
                ' leaves ImportAll.
                TeamBritero.Team.NewKolor2 = ColorTranslator.ToWin32(ColorTranslator.FromHtml(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/KOLOR2").InnerText.Trim))
                ' Val reads only the leading number, so "12abc" gives 12 and empty text gives 0.
                ' The Double it returns is converted to the field's type under Option Strict Off.
                TeamBritero.Team.Hot = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/HOT").InnerText.Trim)
                TeamBritero.Team.Cold = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/COLD").InnerText.Trim)
                TeamBritero.Team.Wind = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/WIND").InnerText.Trim)
                TeamBritero.Team.Precipitation = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PRECIPITATION").InnerText.Trim)
                TeamBritero.Team.Turf = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/TURF").InnerText.Trim)
                TeamBritero.Team.Stadium = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/STADIUM").InnerText.Trim
                TeamBritero.Team.Coach = doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/COACH").InnerText.Trim
                ' The file's numbering is shifted before storing: INITIALOFFENSE 1 becomes 0,
                ' INITIALDEFENSE 6 becomes 0, and INITIALDEFENSE 8 becomes 2.
                TeamBritero.Team.InitialOffense = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/INITIALOFFENSE").InnerText.Trim) - 1
                ' With empty text Val gives 0. An empty INITIALOFFENSE is therefore stored as -1
                ' and an empty INITIALDEFENSE as -6, not as 0.
                TeamBritero.Team.InitialDefense = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/INITIALDEFENSE").InnerText.Trim) - 6
            Else
                ' The stored record of an unused team is read and then blanked, so nothing that
                ' was stored in it before survives in the fields set below.
                FileGet(TeamBritero.TeamNum, TeamBritero.Team, i)
                ' These are the same 18 arrays that the roster pass fills for named teams.
                ' Array.Clear sets each element to its default, 0 for numbers, so no earlier
                ' player record numbers remain. Each array must already exist in the record, or
                ' Array.Clear raises ArgumentNullException.
                Array.Clear(TeamBritero.Team.OPackage1, 0, TeamBritero.Team.OPackage1.Length)
                Array.Clear(TeamBritero.Team.OPackage2, 0, TeamBritero.Team.OPackage2.Length)
                Array.Clear(TeamBritero.Team.OPackage3, 0, TeamBritero.Team.OPackage3.Length)
                Array.Clear(TeamBritero.Team.OPackage4, 0, TeamBritero.Team.OPackage4.Length)
                Array.Clear(TeamBritero.Team.OPackage5, 0, TeamBritero.Team.OPackage5.Length)
                Array.Clear(TeamBritero.Team.DPackage1, 0, TeamBritero.Team.DPackage1.Length)
                Array.Clear(TeamBritero.Team.DPackage2, 0, TeamBritero.Team.DPackage2.Length)
                Array.Clear(TeamBritero.Team.DPackage3, 0, TeamBritero.Team.DPackage3.Length)
                Array.Clear(TeamBritero.Team.DPackage4, 0, TeamBritero.Team.DPackage4.Length)
                Array.Clear(TeamBritero.Team.DPackage5, 0, TeamBritero.Team.DPackage5.Length)
                Array.Clear(TeamBritero.Team.KORetPackage, 0, TeamBritero.Team.KORetPackage.Length)
                Array.Clear(TeamBritero.Team.PTRetPackage, 0, TeamBritero.Team.PTRetPackage.Length)
                Array.Clear(TeamBritero.Team.KOPackage, 0, TeamBritero.Team.KOPackage.Length)
                Array.Clear(TeamBritero.Team.PTPackage, 0, TeamBritero.Team.PTPackage.Length)
                Array.Clear(TeamBritero.Team.FieldGoal, 0, TeamBritero.Team.FieldGoal.Length)
                Array.Clear(TeamBritero.Team.OBackups, 0, TeamBritero.Team.OBackups.Length)
                Array.Clear(TeamBritero.Team.DBackups, 0, TeamBritero.Team.DBackups.Length)
                Array.Clear(TeamBritero.Team.SBackups, 0, TeamBritero.Team.SBackups.Length)
                ' Text fields get a single space, not empty text. The team stats template later
                ' copies this space into TeamName and TeamInitials for the unused team, before the
                ' stats import replaces them.
                TeamBritero.Team.TeamName = " "
                TeamBritero.Team.TeamInitials = " "
                TeamBritero.Team.Helmet = " "
                ' A Win32 color value of 0 is black, since red, green and blue are all 0.
                TeamBritero.Team.NewKolor = 0
                TeamBritero.Team.NewKolor2 = 0
                TeamBritero.Team.Hot = 0
                TeamBritero.Team.Cold = 0
                TeamBritero.Team.Wind = 0
                TeamBritero.Team.Precipitation = 0
                TeamBritero.Team.Turf = 0
                TeamBritero.Team.Stadium = " "
                TeamBritero.Team.Coach = " "
                ' A stored 0 here is the same value a named team gets from INITIALOFFENSE 1 or
                ' INITIALDEFENSE 6.
                TeamBritero.Team.InitialOffense = 0
                TeamBritero.Team.InitialDefense = 0
            End If
            ' Every team record, used or not, leaves this loop with all 100 roster slots set to 0.
            ' The roster pass treats 0 as an empty slot and fills the first one it finds.
            For i2 = 1 To 100
                ' Only slots 1 to 100 are cleared and later filled. Index 0 of Players is not
                ' touched by either pass.
                TeamBritero.Team.Players(i2) = 0
            Next i2
            ' Named and unused teams are both written here. After this loop every one of the 56
            ' team records has an empty roster on disk.
            FilePut(TeamBritero.TeamNum, TeamBritero.Team, i)
        Next i
        ' pb.Maximum is still 56 from the team specs loop, which matches i here; a pb.Value above
        ' Maximum would throw.
        tbTxt.Text = "Setting team rosters and platoons"
        For i = 1 To 56
            Application.DoEvents()
            pb.Value = i
            If (i Mod 5) = 0 Then tbTxt.Text &= "."
            ' The empty-name test is repeated here, not stored, so a team is judged unused in both
            ' passes by the same rule.
            If doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/TEAMNAME").InnerText.Trim <> "" Then
                ' The record written in the specs pass is read back. The roster therefore starts
                ' with all 100 slots at 0 and keeps the specs set above.
                FileGet(TeamBritero.TeamNum, TeamBritero.Team, i)
                ' The XML position i2 is not the roster slot. Players fill the first free slot in
                ' order, so skipped entries leave no gaps: if PLAYERNUMBER[1] is skipped and
                ' PLAYERNUMBER[2] is found, the second player lands in slot 1.
                For i2 = 1 To 100
                    ' PLAYERNUMBER holds a player code, not a record number, and is turned into a
                    ' record number through sCode. All 100 PLAYERNUMBER nodes must exist for a
                    ' named team.
                    playerNumber = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLAYERS/PLAYERNUMBER[" & i2 & "]").InnerText.Trim, sCode)
                    ' Each PLAYERNUMBER needs a SALARY attribute, or GetNamedItem returns Nothing
                    ' and this line throws. Val gives a Double that is rounded into a Short, so
                    ' salaries outside -32768 to 32767 raise OverflowException.
                    Dim tmpSalary As Short = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLAYERS/PLAYERNUMBER[" & i2 & "]").Attributes.GetNamedItem("SALARY").InnerText.Trim)
                    ' A playerNumber of 0 is treated as a code that was not found, and the slot is
                    ' skipped.
                    If Not (playerNumber = 0) And playerNumber <= PlayerBritero2006.PlayerLastRecord Then
                        ' The record is read fresh for each entry, so a status already set to "N"
                        ' by an earlier entry in this pass is seen here.
                        FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, playerNumber)
                        ' playerCount is reset for every entry, so a claim from the previous entry
                        ' cannot carry over into this one.
                        playerCount = 0
                        ' A player is claimed only while his status in the current league is still
                        ' "A". So a code listed twice, or on two teams, goes to its first
                        ' occurrence in file order (lower team number, then lower slot), and later
                        ' occurrences are skipped without a message. This relies on the release
                        ' pass having set every status to "A" first.
                        Select Case LeagueBritero.LeagueCurrentRecord
                            Case 1
                                ' Trim lets a status padded with spaces still match "A".
                                If Trim(PlayerBritero2006.Player.League1Status) = "A" Then
                                    playerCount = 1
                                    PlayerBritero2006.Player.League1Status = "N"
                                    ' The salary from the file replaces the "0" written in the
                                    ' release pass. A player who is never claimed keeps that 0.
                                    PlayerBritero2006.Player.Salary1 = tmpSalary
                                End If
                            ' Leagues 2 to 5 repeat the same test on their own fields. A league
                            ' number outside 1 to 5 matches no case, so playerCount stays 0, no
                            ' player is claimed and every roster stays empty. The platoon arrays
                            ' below are still filled.
                            Case 2
                                If Trim(PlayerBritero2006.Player.League2Status) = "A" Then
                                    playerCount = 1
                                    PlayerBritero2006.Player.League2Status = "N"
                                    PlayerBritero2006.Player.Salary2 = tmpSalary
                                End If
                            Case 3
                                If Trim(PlayerBritero2006.Player.League3Status) = "A" Then
                                    playerCount = 1
                                    PlayerBritero2006.Player.League3Status = "N"
                                    PlayerBritero2006.Player.Salary3 = tmpSalary
                                End If
                            Case 4
                                If Trim(PlayerBritero2006.Player.League4Status) = "A" Then
                                    playerCount = 1
                                    PlayerBritero2006.Player.League4Status = "N"
                                    PlayerBritero2006.Player.Salary4 = tmpSalary
                                End If
                            Case 5
                                If Trim(PlayerBritero2006.Player.League5Status) = "A" Then
                                    playerCount = 1
                                    PlayerBritero2006.Player.League5Status = "N"
                                    PlayerBritero2006.Player.Salary5 = tmpSalary
                                End If
                        End Select
                        ' playerCount is only a 0/1 flag for "claimed in this pass", and the
                        ' player record is written only when it is 1.
                        If playerCount = 1 Then
                            'put player on team
                            FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, playerNumber)
                            ' On a full roster the sub exits at once. By then the player's record
                            ' has already been written as taken, the current team record has not
                            ' been saved, and the later teams and both stats files are left as
                            ' they were.
                            For g = 1 To 100
                                ' Slots fill from 1 upward, and a linked card takes the slot right
                                ' after. Filled slots therefore stay contiguous from slot 1, and
                                ' the first 0 found lies past all of them.
                                If TeamBritero.Team.Players(g) = 0 Then
                                    ' The slot stores the record number found through sCode, not
                                    ' the code itself.
                                    TeamBritero.Team.Players(g) = playerNumber
                                    ' xx is the slot right after the one just filled; a linked
                                    ' card found below is placed there.
                                    xx = g + 1
                                    Exit For
                                ElseIf TeamBritero.Team.Players(g) <> 0 And g = 100 Then
                                    MsgBox("Roster for " & TeamBritero.Team.TeamName & " is full. Exiting")
                                    Exit Sub
                                End If
                            Next g
                            ' With CardLink "Y", the scan looks for one other player record with
                            ' the same CodeNumber. It puts that record in slot xx, marked "N" with
                            ' salary "0". Only the first match is taken. The comparison uses the
                            ' raw fields with their padding, unlike the trimmed codes in sCode.
                            ' Each linked player costs a read of every player record.
                            sCard = PlayerBritero2006.Player.CodeNumber
                            ' CardLink is read from the claimed player's record before the scan
                            ' below overwrites PlayerBritero2006.Player with other records.
                            If Trim(PlayerBritero2006.Player.CardLink) = "Y" Then
                                ' The scan starts from record 1 each time, so the lowest-numbered
                                ' other record with the same code is the one linked.
                                For xxx = 1 To PlayerBritero2006.PlayerLastRecord
                                    ' After this scan PlayerBritero2006.Player holds the last record
                                    ' read, not the player just placed on the team.
                                    FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, xxx)
                                    If PlayerBritero2006.Player.CodeNumber = sCard And (Not xxx = playerNumber) Then
                                        ' The linked record goes straight into slot xx, without
                                        ' the empty-slot search used for the main player.
                                        TeamBritero.Team.Players(xx) = xxx
                                        Select Case LeagueBritero.LeagueCurrentRecord
                                            Case 1
                                                ' A linked record is marked "N" with salary 0, so
                                                ' only the main player carries the salary from the
                                                ' file.
                                                PlayerBritero2006.Player.League1Status = "N"
                                                PlayerBritero2006.Player.Salary1 = "0"
                                            Case 2
                                                PlayerBritero2006.Player.League2Status = "N"
                                                PlayerBritero2006.Player.Salary2 = "0"
                                            Case 3
                                                PlayerBritero2006.Player.League3Status = "N"
                                                PlayerBritero2006.Player.Salary3 = "0"
                                            Case 4
                                                PlayerBritero2006.Player.League4Status = "N"
                                                PlayerBritero2006.Player.Salary4 = "0"
                                            Case 5
                                                PlayerBritero2006.Player.League5Status = "N"
                                                PlayerBritero2006.Player.Salary5 = "0"
                                        End Select
                                        ' The linked player record is written at once. The team
                                        ' record holding both slots is saved only after all 100
                                        ' entries and the platoons are done.
                                        FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, xxx)
                                        Exit For
                                    End If
                                Next xxx
                            End If
                        End If
                    ElseIf playerNumber <> 0 Then
                        'bad code number
                    End If
                Next i2
                ' Each named team needs 18 PLATOONS groups of 11 PLATOON nodes, and PLATOON[1] to
                ' [11] go to array positions 0 to 10. Groups 1 to 5 fill OPackage1 to OPackage5
                ' and groups 6 to 10 fill DPackage1 to DPackage5. Groups 11 to 18 fill
                ' KORetPackage, PTRetPackage, KOPackage, PTPackage, FieldGoal, OBackups, DBackups
                ' and SBackups, in that order. Entries are record numbers from the code lookup and
                ' are not checked against the roster just built.
                For i2 = 1 To 11
                    ' All 18 arrays are filled in one pass over positions 1 to 11, so each must
                    ' hold at least indexes 0 to 10. The team record still holds the roster filled
                    ' above, so roster and platoons are saved together by the FilePut after this
                    ' loop.
                    TeamBritero.Team.OPackage1(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[1]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.OPackage2(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[2]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.OPackage3(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[3]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.OPackage4(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[4]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.OPackage5(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[5]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.DPackage1(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[6]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.DPackage2(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[7]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.DPackage3(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[8]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.DPackage4(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[9]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.DPackage5(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[10]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.KORetPackage(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[11]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.PTRetPackage(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[12]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.KOPackage(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[13]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.PTPackage(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[14]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.FieldGoal(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[15]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.OBackups(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[16]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.DBackups(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[17]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                    TeamBritero.Team.SBackups(i2 - 1) = FindPlayerFromCode(doc.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & i & "]/PLATOONS[18]/PLATOON[" & i2 & "]").InnerText.Trim, sCode)
                Next i2
                ' Only named teams are written again; unused teams keep the cleared record from
                ' the specs pass.
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, i)
            End If
        Next i
        'put the teamstats file into the template
        tbTxt.Text = "Setting team stats"
        ' Under Option Strict Off a nonzero file number counts as True, so the file is closed only
        ' when it has a number. Kill then deletes it, and Kill raises FileNotFoundException if the
        ' file is missing.
        If StatsBritero.TeamStatsNum Then FileClose(StatsBritero.TeamStatsNum)
        Kill(StatsBritero.TeamStatsFile)
        ' The record length comes from the current TeamStats structure, so the rebuilt file
        ' matches the layout in use. FreeFile hands out a file number not already in use.
        StatsBritero.TeamStatsLen = Len(StatsBritero.TeamStats)
        StatsBritero.TeamStatsNum = FreeFile()
        ' The new file stays open after the import. Its number is kept in
        ' StatsBritero.TeamStatsNum for later reads and writes.
        FileOpen(StatsBritero.TeamStatsNum, StatsBritero.TeamStatsFile, OpenMode.Random, , , StatsBritero.TeamStatsLen)
        StatsBritero.TeamStatsCurrentRecord = 1
        ' Setting TeamStatsLast to 1 makes the test below true every time, so the template loop
        ' always runs on the new, empty file.
        StatsBritero.TeamStatsLast = 1

        ' This writes 56 records with the names and initials from the team file, giving the new
        ' empty file one record per team before the import loop reads them back.
        If StatsBritero.TeamStatsLast < 50 Then
            'fixes or adds to the team stats file
            pb.Maximum = 56
            For i = 1 To 56
                pb.Value = i
                ' The team records read here were written by the passes above. A named team gives
                ' its TEAMDATA name, and an unused team gives the single space.
                FileGet(TeamBritero.TeamNum, TeamBritero.Team, i)
                StatsBritero.TeamStats.TeamName = TeamBritero.Team.TeamName
                StatsBritero.TeamStats.TeamInitials = TeamBritero.Team.TeamInitials
                ' Fields other than the two names are not reset in this loop. Each record written
                ' therefore carries whatever values the TeamStats structure already held in
                ' memory, and the next loop replaces most of them.
                FilePut(StatsBritero.TeamStatsNum, StatsBritero.TeamStats, i)
            Next i
        End If
        'as you go through the template file, point to different import stats
        'fixes or adds to the team stats file
        StatsBritero.TeamStatsLast = CShort(FileLen(StatsBritero.TeamStatsFile) / StatsBritero.TeamStatsLen)
        ' Team stats are taken by position: record i gets TEAMSTATS[i], and all 56 entries, each
        ' with every child element used here, must be in the file. Each record is read first, so
        ' fields not listed here keep the values already in the record.
        For i = 1 To 56
            Application.DoEvents()
            pb.Value = i
            If (i Mod 5) = 0 Then tbTxt.Text &= "."
            FileGet(StatsBritero.TeamStatsNum, StatsBritero.TeamStats, i)
            pb.Value = i
            ' The name comes from TEAMSTATS[i], not TEAMDATA[i], and replaces the name just copied
            ' from the team file. If the two lists are in a different order, stats record i and
            ' team record i will name different teams.
            StatsBritero.TeamStats.TeamName = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/TEAMNAME").InnerText.Trim
            StatsBritero.TeamStats.TeamInitials = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/TEAMINITIALS").InnerText.Trim
            ' Each count goes through Val, so empty text stores 0 instead of throwing. The Double
            ' that Val returns is converted to the field's type.
            StatsBritero.TeamStats.GamesWon = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMESWON").InnerText.Trim)
            StatsBritero.TeamStats.GamesLost = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMESLOST").InnerText.Trim)
            StatsBritero.TeamStats.GamesTied = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMESTIED").InnerText.Trim)
            ' OPPONENT[1] to [31] and SCORE[1] to [31] fill Opponent0 to Opponent30 and GameScore0
            ' to GameScore30, offset by one.
            StatsBritero.TeamStats.Opponent0 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[1]").InnerText.Trim
            ' Opponents are taken as trimmed text without Val, so the stored value is whatever
            ' text the file holds at that position.
            StatsBritero.TeamStats.Opponent1 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[2]").InnerText.Trim
            StatsBritero.TeamStats.Opponent2 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[3]").InnerText.Trim
            StatsBritero.TeamStats.Opponent3 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[4]").InnerText.Trim
            StatsBritero.TeamStats.Opponent4 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[5]").InnerText.Trim
            StatsBritero.TeamStats.Opponent5 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[6]").InnerText.Trim
            StatsBritero.TeamStats.Opponent6 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[7]").InnerText.Trim
            StatsBritero.TeamStats.Opponent7 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[8]").InnerText.Trim
            StatsBritero.TeamStats.Opponent8 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[9]").InnerText.Trim
            StatsBritero.TeamStats.Opponent9 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[10]").InnerText.Trim
            StatsBritero.TeamStats.Opponent10 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[11]").InnerText.Trim
            StatsBritero.TeamStats.Opponent11 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[12]").InnerText.Trim
            StatsBritero.TeamStats.Opponent12 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[13]").InnerText.Trim
            StatsBritero.TeamStats.Opponent13 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[14]").InnerText.Trim
            StatsBritero.TeamStats.Opponent14 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[15]").InnerText.Trim
            StatsBritero.TeamStats.Opponent15 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[16]").InnerText.Trim
            StatsBritero.TeamStats.Opponent16 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[17]").InnerText.Trim
            StatsBritero.TeamStats.Opponent17 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[18]").InnerText.Trim
            StatsBritero.TeamStats.Opponent18 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[19]").InnerText.Trim
            StatsBritero.TeamStats.Opponent19 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[20]").InnerText.Trim
            StatsBritero.TeamStats.Opponent20 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[21]").InnerText.Trim
            StatsBritero.TeamStats.Opponent21 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[22]").InnerText.Trim
            StatsBritero.TeamStats.Opponent22 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[23]").InnerText.Trim
            StatsBritero.TeamStats.Opponent23 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[24]").InnerText.Trim
            StatsBritero.TeamStats.Opponent24 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[25]").InnerText.Trim
            StatsBritero.TeamStats.Opponent25 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[26]").InnerText.Trim
            StatsBritero.TeamStats.Opponent26 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[27]").InnerText.Trim
            StatsBritero.TeamStats.Opponent27 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[28]").InnerText.Trim
            StatsBritero.TeamStats.Opponent28 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[29]").InnerText.Trim
            StatsBritero.TeamStats.Opponent29 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[30]").InnerText.Trim
            StatsBritero.TeamStats.Opponent30 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/OPPONENT[31]").InnerText.Trim
            ' Scores are also assigned as text without Val. If the field is numeric, Option Strict
            ' Off converts the text implicitly, and text that is not a number then raises
            ' InvalidCastException instead of becoming 0.
            StatsBritero.TeamStats.GameScore0 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[1]").InnerText.Trim
            StatsBritero.TeamStats.GameScore1 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[2]").InnerText.Trim
            StatsBritero.TeamStats.GameScore2 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[3]").InnerText.Trim
            StatsBritero.TeamStats.GameScore3 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[4]").InnerText.Trim
            StatsBritero.TeamStats.GameScore4 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[5]").InnerText.Trim
            StatsBritero.TeamStats.GameScore5 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[6]").InnerText.Trim
            StatsBritero.TeamStats.GameScore6 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[7]").InnerText.Trim
            StatsBritero.TeamStats.GameScore7 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[8]").InnerText.Trim
            StatsBritero.TeamStats.GameScore8 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[9]").InnerText.Trim
            StatsBritero.TeamStats.GameScore9 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[10]").InnerText.Trim
            StatsBritero.TeamStats.GameScore10 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[11]").InnerText.Trim
            StatsBritero.TeamStats.GameScore11 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[12]").InnerText.Trim
            StatsBritero.TeamStats.GameScore12 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[13]").InnerText.Trim
            StatsBritero.TeamStats.GameScore13 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[14]").InnerText.Trim
            StatsBritero.TeamStats.GameScore14 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[15]").InnerText.Trim
            StatsBritero.TeamStats.GameScore15 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[16]").InnerText.Trim
            StatsBritero.TeamStats.GameScore16 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[17]").InnerText.Trim
            StatsBritero.TeamStats.GameScore17 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[18]").InnerText.Trim
            StatsBritero.TeamStats.GameScore18 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[19]").InnerText.Trim
            StatsBritero.TeamStats.GameScore19 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[20]").InnerText.Trim
            StatsBritero.TeamStats.GameScore20 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[21]").InnerText.Trim
            StatsBritero.TeamStats.GameScore21 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[22]").InnerText.Trim
            StatsBritero.TeamStats.GameScore22 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[23]").InnerText.Trim
            StatsBritero.TeamStats.GameScore23 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[24]").InnerText.Trim
            StatsBritero.TeamStats.GameScore24 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[25]").InnerText.Trim
            StatsBritero.TeamStats.GameScore25 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[26]").InnerText.Trim
            StatsBritero.TeamStats.GameScore26 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[27]").InnerText.Trim
            StatsBritero.TeamStats.GameScore27 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[28]").InnerText.Trim
            StatsBritero.TeamStats.GameScore28 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[29]").InnerText.Trim
            StatsBritero.TeamStats.GameScore29 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[30]").InnerText.Trim
            StatsBritero.TeamStats.GameScore30 = doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/GAMES/SCORE[31]").InnerText.Trim
            StatsBritero.TeamStats.Q1Score = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/Q1SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q2Score = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/Q2SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q3Score = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/Q3SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q4Score = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/Q4SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q5Score = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/Q5SCORE").InnerText.Trim)
            ' The XML names these QD1SCORE to QD5SCORE while the fields are Q1DScore to Q5DScore.
            ' Renaming either side means keeping this mapping by hand.
            StatsBritero.TeamStats.Q1DScore = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/QD1SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q2DScore = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/QD2SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q3DScore = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/QD3SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q4DScore = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/QD4SCORE").InnerText.Trim)
            StatsBritero.TeamStats.Q5DScore = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/QD5SCORE").InnerText.Trim)
            ' From here on, every stat element is read through Val and must exist as a child of
            ' TEAMSTATS[i]. Each element name is its field name in capitals.
            StatsBritero.TeamStats.OffRushes = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFRUSHES").InnerText.Trim)
            StatsBritero.TeamStats.OffRushingYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFRUSHINGYARDS").InnerText.Trim)
            StatsBritero.TeamStats.OffRushingTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFRUSHINGTDS").InnerText.Trim)
            StatsBritero.TeamStats.OffRushingLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFRUSHINGLONG").InnerText.Trim)
            StatsBritero.TeamStats.OffPassAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.OffPassCompletions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSCOMPLETIONS").InnerText.Trim)
            StatsBritero.TeamStats.OffPassYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSYARDS").InnerText.Trim)
            StatsBritero.TeamStats.OffPassInterceptions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSINTERCEPTIONS").InnerText.Trim)
            StatsBritero.TeamStats.OffPassTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSTDS").InnerText.Trim)
            StatsBritero.TeamStats.OffPassLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSLONG").InnerText.Trim)
            StatsBritero.TeamStats.OffPassSacked = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSSACKED").InnerText.Trim)
            StatsBritero.TeamStats.OffPassSackedYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFPASSSACKEDYARDS").InnerText.Trim)
            StatsBritero.TeamStats.OffFGAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFFGATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.OffFGMade = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFFGMADE").InnerText.Trim)
            StatsBritero.TeamStats.OffFGLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFFGLONG").InnerText.Trim)
            StatsBritero.TeamStats.OffXPAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFXPATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.OffXPMade = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFXPMADE").InnerText.Trim)
            StatsBritero.TeamStats.Punts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTS").InnerText.Trim)
            StatsBritero.TeamStats.PuntYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTYARDS").InnerText.Trim)
            StatsBritero.TeamStats.PuntLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTLONG").InnerText.Trim)
            StatsBritero.TeamStats.PuntsBlocked = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTSBLOCKED").InnerText.Trim)
            StatsBritero.TeamStats.PuntsFairCaught = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTSFAIRCAUGHT").InnerText.Trim)
            StatsBritero.TeamStats.PuntTouchbacks = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTTOUCHBACKS").InnerText.Trim)
            StatsBritero.TeamStats.PuntsIn20 = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTSIN20").InnerText.Trim)
            StatsBritero.TeamStats.PuntsReturned = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTSRETURNED").InnerText.Trim)
            StatsBritero.TeamStats.PuntReturnYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PUNTRETURNYARDS").InnerText.Trim)
            StatsBritero.TeamStats.DefRushes = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFRUSHES").InnerText.Trim)
            StatsBritero.TeamStats.DefRushingYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFRUSHINGYARDS").InnerText.Trim)
            StatsBritero.TeamStats.DefRushingTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFRUSHINGTDS").InnerText.Trim)
            StatsBritero.TeamStats.DefRushingLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFRUSHINGLONG").InnerText.Trim)
            StatsBritero.TeamStats.DefPassAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.DefPassCompletions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSCOMPLETIONS").InnerText.Trim)
            StatsBritero.TeamStats.DefPassYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSYARDS").InnerText.Trim)
            StatsBritero.TeamStats.DefPassInterceptions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSINTERCEPTIONS").InnerText.Trim)
            StatsBritero.TeamStats.DefPassTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSTDS").InnerText.Trim)
            StatsBritero.TeamStats.DefPassLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSLONG").InnerText.Trim)
            StatsBritero.TeamStats.DefPassSacked = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSSACKED").InnerText.Trim)
            StatsBritero.TeamStats.DefPassSackedYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPASSSACKEDYARDS").InnerText.Trim)
            StatsBritero.TeamStats.OffFumbles = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFFUMBLES").InnerText.Trim)
            StatsBritero.TeamStats.OffFumblesLost = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/OFFFUMBLESLOST").InnerText.Trim)
            StatsBritero.TeamStats.Matchups = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/MATCHUPS").InnerText.Trim)
            StatsBritero.TeamStats.MatchupsWon = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/MATCHUPSWON").InnerText.Trim)
            StatsBritero.TeamStats.Interceptions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/INTERCEPTIONS").InnerText.Trim)
            StatsBritero.TeamStats.InterceptionYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/INTERCEPTIONYARDS").InnerText.Trim)
            StatsBritero.TeamStats.ForcedFumbles = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FORCEDFUMBLES").InnerText.Trim)
            StatsBritero.TeamStats.FumblesRecovered = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FUMBLESRECOVERED").InnerText.Trim)
            StatsBritero.TeamStats.FumbleYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FUMBLEYARDS").InnerText.Trim)
            StatsBritero.TeamStats.Sacks = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/SACKS").InnerText.Trim)
            StatsBritero.TeamStats.SackYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/SACKYARDS").InnerText.Trim)
            StatsBritero.TeamStats.PassesDefended = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PASSESDEFENDED").InnerText.Trim)
            StatsBritero.TeamStats.KOReturns = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/KORETURNS").InnerText.Trim)
            StatsBritero.TeamStats.KOReturnYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/KORETURNYARDS").InnerText.Trim)
            StatsBritero.TeamStats.KOTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/KOTDS").InnerText.Trim)
            StatsBritero.TeamStats.KOLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/KOLONG").InnerText.Trim)
            StatsBritero.TeamStats.DefKOReturns = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFKORETURNS").InnerText.Trim)
            StatsBritero.TeamStats.DefKOReturnYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFKORETURNYARDS").InnerText.Trim)
            StatsBritero.TeamStats.DefKOTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFKOTDS").InnerText.Trim)
            StatsBritero.TeamStats.DefKOLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFKOLONG").InnerText.Trim)
            StatsBritero.TeamStats.PTReturns = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PTRETURNS").InnerText.Trim)
            StatsBritero.TeamStats.PTFairCatches = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PTFAIRCATCHES").InnerText.Trim)
            StatsBritero.TeamStats.PTReturnYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PTRETURNYARDS").InnerText.Trim)
            StatsBritero.TeamStats.PTTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PTTDS").InnerText.Trim)
            StatsBritero.TeamStats.PTLong = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PTLONG").InnerText.Trim)
            StatsBritero.TeamStats.FirstDownsRushing = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FIRSTDOWNSRUSHING").InnerText.Trim)
            StatsBritero.TeamStats.FirstDownsPassing = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FIRSTDOWNSPASSING").InnerText.Trim)
            StatsBritero.TeamStats.FirstDownsPenalty = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FIRSTDOWNSPENALTY").InnerText.Trim)
            StatsBritero.TeamStats.Penalties = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PENALTIES").InnerText.Trim)
            StatsBritero.TeamStats.PenaltyYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PENALTYYARDS").InnerText.Trim)
            ' Val always uses a period as the decimal separator, whatever the system culture, so
            ' "12.5" reads as 12.5. The value is then converted to the field's type.
            StatsBritero.TeamStats.TimeOfPossession = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/TIMEOFPOSSESSION").InnerText.Trim)
            StatsBritero.TeamStats.ThirdDownConversions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/THIRDDOWNCONVERSIONS").InnerText.Trim)
            StatsBritero.TeamStats.ThirdDownAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/THIRDDOWNATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.FourthDownConversions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FOURTHDOWNCONVERSIONS").InnerText.Trim)
            StatsBritero.TeamStats.FourthDownAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/FOURTHDOWNATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.DefFirstDownsRushing = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFFIRSTDOWNSRUSHING").InnerText.Trim)
            StatsBritero.TeamStats.DefFirstDownsPassing = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFFIRSTDOWNSPASSING").InnerText.Trim)
            StatsBritero.TeamStats.DefFirstDownsPenalty = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFFIRSTDOWNSPENALTY").InnerText.Trim)
            StatsBritero.TeamStats.DefPenalties = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPENALTIES").InnerText.Trim)
            StatsBritero.TeamStats.DefPenaltyYards = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFPENALTYYARDS").InnerText.Trim)
            StatsBritero.TeamStats.DefThirdDownConversions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFTHIRDDOWNCONVERSIONS").InnerText.Trim)
            StatsBritero.TeamStats.DefThirdDownAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFTHIRDDOWNATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.DefFourthDownConversions = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFFOURTHDOWNCONVERSIONS").InnerText.Trim)
            StatsBritero.TeamStats.DefFourthDownAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/DEFFOURTHDOWNATTEMPTS").InnerText.Trim)
            StatsBritero.TeamStats.PlayType0 = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PLAYTYPE0").InnerText.Trim)
            StatsBritero.TeamStats.PlayType1 = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PLAYTYPE1").InnerText.Trim)
            StatsBritero.TeamStats.PlayType2 = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PLAYTYPE2").InnerText.Trim)
            StatsBritero.TeamStats.PlayType3 = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PLAYTYPE3").InnerText.Trim)
            StatsBritero.TeamStats.PlayType4 = Val(doc.SelectSingleNode("/LEAGUEDATA/TEAMSTATSDATA/TEAMSTATS[" & i & "]/PLAYTYPE4").InnerText.Trim)
            ' The record is written back at the same number, so the template's record numbering is
            ' kept. Nothing here checks that TEAMSTATS[i] describes team i.
            FilePut(StatsBritero.TeamStatsNum, StatsBritero.TeamStats, i)
        Next i
        ' The player stats file is rebuilt the same way as the team stats file: closed if open,
        ' deleted, and reopened empty with the current StatsComp record length.
        If StatsBritero.StatsCompNum Then FileClose(StatsBritero.StatsCompNum)
        Kill(StatsBritero.StatsCompFile)
        StatsBritero.StatsCompNum = FreeFile()
        StatsBritero.StatsCompLen = Len(StatsBritero.StatsComp)
        ' As with team stats, the reopened file stays open under the new number kept in
        ' StatsBritero.StatsCompNum.
        FileOpen(StatsBritero.StatsCompNum, StatsBritero.StatsCompFile, OpenMode.Random, , , StatsBritero.StatsCompLen)
        StatsBritero.StatsCompCurrentRecord = 1
        ' Starting at 1, the test below is true only when PlayerLastRecord is 2 or more. With a
        ' single player record no template is written, FileLen then gives 0, StatsCompLast becomes
        ' 0 and the update loop does not run.
        StatsBritero.StatsCompLast = 1
        tbTxt.Text = "Resetting player stats file"
        pb.Maximum = PlayerBritero2006.PlayerLastRecord
        If StatsBritero.StatsCompLast < PlayerBritero2006.PlayerLastRecord Then
            'fixes or adds to the player stats file
            pb.Maximum = PlayerBritero2006.PlayerLastRecord
            ' One stats record is written per player record at the same record number, so player
            ' record i and stats record i line up after this loop.
            For i = 1 To PlayerBritero2006.PlayerLastRecord
                Application.DoEvents()
                pb.Value = i
                ' The text is replaced every third record instead of appended, so record 300 shows
                ' "Resetting player stats file 300".
                If (i Mod 3) = 0 Then tbTxt.Text = "Resetting player stats file " & i.ToString
                FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, i)
                ' The name is the first letter of FirstName, a dot and the trimmed LastName, so
                ' "John" and "Smith" give "J.Smith". The code keeps its trailing padding, since
                ' only LTrim is applied.
                StatsBritero.StatsComp.PlayerName = Mid(PlayerBritero2006.Player.FirstName, 1, 1) & "." & PlayerBritero2006.Player.LastName.Trim
                StatsBritero.StatsComp.CodeNumber = LTrim(PlayerBritero2006.Player.CodeNumber)
                ' As in the team stats template, fields other than name and code carry the values
                ' already in the StatsComp structure into each record.
                FilePut(StatsBritero.StatsCompNum, StatsBritero.StatsComp, i)
            Next i
        End If
        'as you go through the template file, point to different import stats
        'fixes or adds to the player stats file
        StatsBritero.StatsCompLast = CShort(FileLen(StatsBritero.StatsCompFile) / StatsBritero.StatsCompLen)
        ' The bar and the update loop follow the record count computed from the file length, not
        ' PlayerLastRecord. CShort rounds that quotient to the nearest whole count.
        pb.Maximum = StatsBritero.StatsCompLast
        tbTxt.Text = "Updating player stats file"
        ' PLAYERSTATS entries are matched by position, not by code. Record i takes its name, team
        ' and code from PLAYERSTATS[i], replacing the values written above. The XML must hold at
        ' least as many PLAYERSTATS entries as the file has records, each with every child
        ' element, or InnerText on a missing node throws.
        For i = 1 To StatsBritero.StatsCompLast
            ' Each record is read first, so any StatsComp field not set below keeps the value
            ' written by the template loop.
            FileGet(StatsBritero.StatsCompNum, StatsBritero.StatsComp, i)
            Application.DoEvents()
            pb.Value = i
            If (i Mod 3) = 0 Then tbTxt.Text = "Updating player stats file " & i.ToString
            ' A record written as "J.Smith" above is overwritten by PLAYERSTATS[i]/PLAYERNAME, so
            ' the stored name is whatever the file lists at that position.
            StatsBritero.StatsComp.PlayerName = doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PLAYERNAME").InnerText.Trim
            StatsBritero.StatsComp.TeamInitials = doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/TEAMINITIALS").InnerText.Trim
            ' Counts go through Val as in the team stats, so empty text stores 0 and a leading
            ' number is kept.
            StatsBritero.StatsComp.Rushes = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RUSHES").InnerText.Trim)
            StatsBritero.StatsComp.RushingYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RUSHINGYARDS").InnerText.Trim)
            StatsBritero.StatsComp.RushingTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RUSHINGTDS").InnerText.Trim)
            StatsBritero.StatsComp.RushingLong = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RUSHINGLONG").InnerText.Trim)
            StatsBritero.StatsComp.PassAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSATTEMPTS").InnerText.Trim)
            StatsBritero.StatsComp.PassCompletions = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSCOMPLETIONS").InnerText.Trim)
            StatsBritero.StatsComp.PassYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSYARDS").InnerText.Trim)
            StatsBritero.StatsComp.PassInterceptions = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSINTERCEPTIONS").InnerText.Trim)
            StatsBritero.StatsComp.PassTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSTDS").InnerText.Trim)
            StatsBritero.StatsComp.PassLong = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSLONG").InnerText.Trim)
            StatsBritero.StatsComp.PassSacked = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSSACKED").InnerText.Trim)
            StatsBritero.StatsComp.PassSackedYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSSACKEDYARDS").InnerText.Trim)
            StatsBritero.StatsComp.Receptions = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RECEPTIONS").InnerText.Trim)
            StatsBritero.StatsComp.ReceptionYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RECEPTIONYARDS").InnerText.Trim)
            StatsBritero.StatsComp.ReceptionTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RECEPTIONTDS").InnerText.Trim)
            StatsBritero.StatsComp.ReceptionLong = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RECEPTIONLONG").InnerText.Trim)
            StatsBritero.StatsComp.Fumbles = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FUMBLES").InnerText.Trim)
            StatsBritero.StatsComp.FumblesLost = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FUMBLESLOST").InnerText.Trim)
            StatsBritero.StatsComp.MatchupsO = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/MATCHUPSO").InnerText.Trim)
            StatsBritero.StatsComp.MatchupsOWon = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/MATCHUPSOWON").InnerText.Trim)
            StatsBritero.StatsComp.MatchupsD = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/MATCHUPSD").InnerText.Trim)
            StatsBritero.StatsComp.MatchupsDWon = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/MATCHUPSDWON").InnerText.Trim)
            StatsBritero.StatsComp.MatchupsS = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/MATCHUPSS").InnerText.Trim)
            StatsBritero.StatsComp.MatchupsSWon = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/MATCHUPSSWON").InnerText.Trim)
            StatsBritero.StatsComp.Interceptions = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/INTERCEPTIONS").InnerText.Trim)
            StatsBritero.StatsComp.InterceptionYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/INTERCEPTIONYARDS").InnerText.Trim)
            StatsBritero.StatsComp.ForcedFumbles = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FORCEDFUMBLES").InnerText.Trim)
            StatsBritero.StatsComp.FumblesRecovered = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FUMBLESRECOVERED").InnerText.Trim)
            StatsBritero.StatsComp.FumbleYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FUMBLEYARDS").InnerText.Trim)
            StatsBritero.StatsComp.Sacks = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/SACKS").InnerText.Trim)
            StatsBritero.StatsComp.SackYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/SACKYARDS").InnerText.Trim)
            StatsBritero.StatsComp.PassesDefended = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PASSESDEFENDED").InnerText.Trim)
            StatsBritero.StatsComp.ReturnTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/RETURNTDS").InnerText.Trim)
            StatsBritero.StatsComp.Stuffs = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/STUFFS").InnerText.Trim)
            ' Field goal attempts and makes are read in pairs for each of the four groups that the
            ' XML names 30, 40, 50 and 50PLUS.
            StatsBritero.StatsComp.FGAttempts30 = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGATTEMPTS30").InnerText.Trim)
            StatsBritero.StatsComp.FGMade30 = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGMADE30").InnerText.Trim)
            StatsBritero.StatsComp.FGAttempts40 = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGATTEMPTS40").InnerText.Trim)
            StatsBritero.StatsComp.FGMade40 = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGMADE40").InnerText.Trim)
            StatsBritero.StatsComp.FGAttempts50 = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGATTEMPTS50").InnerText.Trim)
            StatsBritero.StatsComp.FGMade50 = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGMADE50").InnerText.Trim)
            StatsBritero.StatsComp.FGAttempts50Plus = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGATTEMPTS50PLUS").InnerText.Trim)
            StatsBritero.StatsComp.FGMade50Plus = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGMADE50PLUS").InnerText.Trim)
            StatsBritero.StatsComp.FGLong = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/FGLONG").InnerText.Trim)
            StatsBritero.StatsComp.XPAttempts = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/XPATTEMPTS").InnerText.Trim)
            StatsBritero.StatsComp.XPMade = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/XPMADE").InnerText.Trim)
            StatsBritero.StatsComp.Punts = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTS").InnerText.Trim)
            StatsBritero.StatsComp.PuntYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTYARDS").InnerText.Trim)
            StatsBritero.StatsComp.PuntLong = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTLONG").InnerText.Trim)
            StatsBritero.StatsComp.PuntsBlocked = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTSBLOCKED").InnerText.Trim)
            StatsBritero.StatsComp.PuntTouchbacks = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTTOUCHBACKS").InnerText.Trim)
            StatsBritero.StatsComp.PuntsFairCaught = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTSFAIRCAUGHT").InnerText.Trim)
            StatsBritero.StatsComp.PuntsReturned = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTSRETURNED").InnerText.Trim)
            StatsBritero.StatsComp.PuntReturnYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTRETURNYARDS").InnerText.Trim)
            StatsBritero.StatsComp.PuntsIn20 = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PUNTSIN20").InnerText.Trim)
            StatsBritero.StatsComp.KOReturns = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/KORETURNS").InnerText.Trim)
            StatsBritero.StatsComp.KOReturnYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/KORETURNYARDS").InnerText.Trim)
            StatsBritero.StatsComp.KOTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/KOTDS").InnerText.Trim)
            StatsBritero.StatsComp.KOLong = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/KOLONG").InnerText.Trim)
            StatsBritero.StatsComp.PTReturns = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PTRETURNS").InnerText.Trim)
            StatsBritero.StatsComp.PTFairCatches = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PTFAIRCATCHES").InnerText.Trim)
            StatsBritero.StatsComp.PTReturnYards = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PTRETURNYARDS").InnerText.Trim)
            StatsBritero.StatsComp.PTTDs = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PTTDS").InnerText.Trim)
            StatsBritero.StatsComp.PTLong = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/PTLONG").InnerText.Trim)
            StatsBritero.StatsComp.InTheGame = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/INTHEGAME").InnerText.Trim)
            StatsBritero.StatsComp.GamesPlayed = Val(doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/GAMESPLAYED").InnerText.Trim)
            ' CodeNumber here is trimmed on both sides, unlike the LTrim used in the template
            ' loop, and it comes from the file instead of the player record.
            StatsBritero.StatsComp.CodeNumber = doc.SelectSingleNode("/LEAGUEDATA/PLAYERSTATSDATA/PLAYERSTATS[" & i & "]/CODENUMBER").InnerText.Trim
            ' Record i is written back at the same number. Its position still matches player
            ' record i even though its code now comes from PLAYERSTATS[i].
            FilePut(StatsBritero.StatsCompNum, StatsBritero.StatsComp, i)
        Next i
        ' Resetting the bar to 0 and setting this text are the only signs that the import has
        ' finished.
        tbTxt.Text = "Import completed"
        pb.Value = 0
    End Sub

End Module
