Imports System.Xml
Imports System.Xml.XPath
Imports System.IO

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new XML stats file for the current matchup in one forward pass. It picks the path,
    ''' loads the home team's game options, resolves each side's coach file, then writes the header,
    ''' GAMEOPTIONS, an almost blank SETTINGSDATA block, two TEAMDATA blocks and 200 PLAYER entries.
    ''' It reads shared state that must be set beforehand: TypeOfGame, VisitTeam, HomeTeam,
    ''' LeagueCurrentRecord, FilePath, League, PlayerFile, OffensiveTeam and OffenseNumber. Besides
    ''' the file, it sets StatsFile, VCoachFile, HCoachFile, PlayerList, the two coach documents and
    ''' TextBox3's colors.
    ''' </summary>
    Sub CreateStatsFile()

        ' Short is wide enough for every loop here, since the largest bound is 200.
        Dim Counter1, Counter2 As Short
        ' Every element goes through this single writer, so the order of the WriteLine calls is
        ' exactly the element order in the file, and readers that expect a fixed layout depend on
        ' it.
        Dim StatsFileWrite As StreamWriter
        ' PlayerStatusText gathers one entry per roster slot for PLAYERSTATUS. PlayerStatus1 holds
        ' the status of the slot being processed and is then mapped to its shifted character.
        Dim PlayerStatusText, PlayerStatus1 As String
        ' PlayerTeam carries the team record number of the side being written in the TEAMDATA
        ' loop, visitor first and then home.
        Dim PlayerTeam As Short
        ' The DirectoryInfo is built on FilePath only so that the Games subfolder can be created
        ' under it.
        Dim MakePlayerDir As DirectoryInfo
        ' The Catch clauses below reuse these locals rather than declaring new ones.
        Dim Ex As Exception
        Dim CX As Exception

        ' For a SCHEDULE game StatsFile is not set here, so the caller must already have stored
        ' the path. The 100-slot arrays are per-team roster slots.
        If TypeOfGame = "SCHEDULE" Then
            ' The resets cover indexes 1–100 only. The home arrays cleared here are what
            ' HOMESETTINGS writes later through Str, so a SCHEDULE game always starts with zeroed
            ' home entries.
            For Counter1 = 1 To 100
                HomeCarries(Counter1) = 0
                ' Each index is one roster slot of the team, in the same slot order as
                ' Team.Players.
                HInTheGame(Counter1) = 0
                VisitCarries(Counter1) = 0
                VInTheGame(Counter1) = 0
            Next

            ' The 200 status slots cover both teams, 100 each.
            For Counter1 = 1 To 200
                ' Clearing PlayerStatus does not feed PLAYERSTATUS below. That element is rebuilt
                ' from the players' league status fields into PlayerStatusText.
                PlayerStatus(Counter1) = ""
            Next

        Else
            ' Every other game type names a new file from both teams, the league and the current
            ' time.
            StatsFile = ""

            ' The shared Team record is overwritten by every FileGet. Every later Team field
            ' refers to whichever team was loaded last.
            FileGet(TeamNum, Team, VisitTeam)
            ' The file name is visitor initials and team number, then home initials and team
            ' number, then the league record, then the time parts. Initials "AB" for team 3, "CD"
            ' for team 12 and league 2 give "AB3-CD12-2-" followed by the time.
            StatsFile = Team.TeamInitials.Trim & VisitTeam.ToString & "-"
            ' The visitor's initials must be read before this reload, because FileGet replaces
            ' Team with the home team's record. Swapping these two steps would put the home
            ' initials in both places.
            FileGet(TeamNum, Team, HomeTeam)
            ' After this line the name holds both team halves, each followed by "-", and is ready
            ' for the league number.
            StatsFile = StatsFile + Team.TeamInitials.Trim & HomeTeam.ToString & "-"
            ' This is the same number written later as LEAGUENUMBER, and it also selects which
            ' LeagueNStatus field is read for each player.
            StatsFile = StatsFile + LeagueCurrentRecord.ToString + "-"
            ' Time parts are not zero-padded, so their length varies, and month 1 day 12 reads the
            ' same as month 11 day 2.
            StatsFile = StatsFile + Date.Now.Month.ToString.Trim + Date.Now.Day.ToString.Trim + Date.Now.Year.ToString.Trim + Date.Now.Hour.ToString.Trim + Date.Now.Minute.ToString.Trim + Date.Now.Second.ToString.Trim
            ' FilePath is joined directly to "Games\", so it must already end with a backslash.
            StatsFile = FilePath & "Games\" & StatsFile.Trim & "STATS.XGM"
        End If

        ' Game options come from the home team's record number.
        FileGet(GameOptionNum, GameOption, HomeTeam)

        'Test to see if path contains C:\Games\
        If OpenFileDialog1.CheckPathExists.Equals(FilePath & "\Games\") Then
            ' When this branch runs, the message box is modal, so the file is not created until
            ' the user dismisses it.
            MsgBox("OK")
        Else
            ' Directory does NOT exist and must be created.
            MakePlayerDir = New DirectoryInfo(FilePath)
            ' CreateSubdirectory returns the existing folder without error when Games is already
            ' there.
            MakePlayerDir.CreateSubdirectory("Games")
        End If

        ' The writer overwrites any existing file with this name.
        StatsFileWrite = New StreamWriter(StatsFile, False, System.Text.Encoding.GetEncoding("ISO-8859-1"))
        ' The declaration names the same encoding the StreamWriter uses. Changing one without the
        ' other would make readers decode accented names wrongly.
        StatsFileWrite.WriteLine("<?xml version='1.0' encoding='ISO-8859-1'?>")
        StatsFileWrite.WriteLine("<!-- Blue Harbor Labs Pro Football XML Game Stats File-->")
        ' STATSDATA is the root element. Every later element sits inside it until the closing tag
        ' just before Close.
        StatsFileWrite.WriteLine("<STATSDATA>")
        ' FILEID holds the full path, not just the file name.
        StatsFileWrite.WriteLine(" <FILEID>" & StatsFile.Trim & "</FILEID>")
        ' SecurityElement.Escape turns &, <, >, quotes and apostrophes into entity references, so
        ' a path or name containing them still yields well-formed XML.
        StatsFileWrite.WriteLine(" <FILEPATH>" & System.Security.SecurityElement.Escape(FilePath.Trim) & "</FILEPATH>")
        ' ProductVersion comes from the running assembly's version attributes, so the file records
        ' which build wrote it.
        StatsFileWrite.WriteLine(" <VERSION>" & Application.ProductVersion & "</VERSION>")
        ' TypeOfGame is written as it is stored. SCHEDULE is the value that also decided the path
        ' branch above.
        StatsFileWrite.WriteLine(" <TYPEOFGAME>" & TypeOfGame & "</TYPEOFGAME>")
        ' PlayerFile is only trimmed here, so it goes into the file without escaping.
        StatsFileWrite.WriteLine(" <PLAYERFILE>" & PlayerFile.Trim & "</PLAYERFILE>")
        ' LEAGUENUMBER repeats the number already embedded in the generated file name.
        StatsFileWrite.WriteLine(" <LEAGUENUMBER>" & LeagueCurrentRecord.ToString & "</LEAGUENUMBER>")
        ' League must already hold the current league's record, because this routine never loads
        ' it.
        StatsFileWrite.WriteLine(" <LEAGUENAME>" & System.Security.SecurityElement.Escape(League.LeagueName.Trim) & "</LEAGUENAME>")

        ' The visitor is loaded again because Team holds the home team after a non-SCHEDULE path
        ' build. For SCHEDULE games Team has not been loaded at all in this routine.
        FileGet(TeamNum, Team, VisitTeam)
        ' VISITTEAMS carries the team name and VISITTEAM the record number, so readers can use
        ' either one.
        StatsFileWrite.WriteLine(" <VISITTEAMS>" & System.Security.SecurityElement.Escape(Team.TeamName.Trim) & "</VISITTEAMS>")
        StatsFileWrite.WriteLine(" <VISITTEAM>" & VisitTeam.ToString & "</VISITTEAM>")
        ' The initials are trimmed but not escaped, unlike the team name above.
        StatsFileWrite.WriteLine(" <VISITINITIALS>" & Team.TeamInitials.Trim & "</VISITINITIALS>")

        ' Team is switched to the home record here, and the options section that follows reads
        ' from it.
        FileGet(TeamNum, Team, HomeTeam)
        ' The home elements mirror the visitor trio: name, record number, then initials.
        StatsFileWrite.WriteLine(" <HOMETEAMS>" & System.Security.SecurityElement.Escape(Team.TeamName.Trim) & "</HOMETEAMS>")
        StatsFileWrite.WriteLine(" <HOMETEAM>" & HomeTeam.ToString & "</HOMETEAM>")
        StatsFileWrite.WriteLine(" <HOMEINITIALS>" & Team.TeamInitials.Trim & "</HOMEINITIALS>")

        ' Date.Now is formatted with the current culture, so this text differs between machines.
        StatsFileWrite.WriteLine(" <DATESTARTED>" & Date.Now & "</DATESTARTED>")

        ' GAMEOPTIONS holds every option value, with PENALTY nested inside it. It closes right
        ' after PENALTY.
        StatsFileWrite.WriteLine("<GAMEOPTIONS>")

        'STATSFILEWRITE THE GAMEOPTIONS FOR THE LOADER.
        If GameOption.KickoffYL = 1 Then StatsFileWrite.WriteLine(" <KICKOFFYL> 30</KICKOFFYL>") Else If GameOption.KickoffYL = 2 Then StatsFileWrite.WriteLine(" <KICKOFFYL> 35</KICKOFFYL>") Else StatsFileWrite.WriteLine(" <KICKOFFYL> 40</KICKOFFYL>")
        ' 1 gives YES and 3 gives YES15. Any other value, including 2, gives NO.
        If GameOption.TwoPointConversion = 1 Then StatsFileWrite.WriteLine(" <TWOPOINT> YES</TWOPOINT>") Else If GameOption.TwoPointConversion = 3 Then StatsFileWrite.WriteLine(" <TWOPOINT> YES15</TWOPOINT>") Else StatsFileWrite.WriteLine(" <TWOPOINT> NO</TWOPOINT>")

        If (Asc(Mid(Team.Coach, 1, 1)) = 0) Or (Asc(Mid(Team.Coach, 1, 1)) = 32) Then
        End If

        ' At this point Team holds the home team from the block above, so the visitor is reloaded
        ' before its Coach field is read. Options 1 and 2 take the coach file named by the team.
        ' Any failure to load it switches the path to HOFBud.XCO.
        If (GameOption.VComputerCoach = 1) Or (GameOption.VComputerCoach = 2) Then
            'CustomCoach
            FileGet(TeamNum, Team, VisitTeam)
            ' The path joins FilePath directly to "Coaches\", so FilePath needs its trailing
            ' backslash here as well. Team.Coach supplies the bare file name.
            VCoachFile = FilePath & "Coaches\" & Team.Coach.Trim
            ' Load parses the whole file into xmlVCoach. A missing file or malformed XML throws,
            ' and the Catch clause turns either case into the fallback path.
            Try
                ' After a successful load, xmlVCoach keeps this document beyond the routine. It is
                ' never cleared here.
                xmlVCoach.Load(VCoachFile)
            Catch CX
                ' Only the path changes here; the fallback file is not loaded into xmlVCoach.
                VCoachFile = Application.StartupPath & "\HOFBud.XCO"
            End Try
        Else
            ' Values 3–6 select bundled coach files. Any other value leaves VCoachFile as it was
            ' before this call.
            If GameOption.VComputerCoach = 3 Then VCoachFile = Application.StartupPath & "\HOFBud.XCO"
            ' The checks are separate If statements with distinct values, so at most one of them
            ' matches.
            If GameOption.VComputerCoach = 4 Then VCoachFile = Application.StartupPath & "\HOFJohn.XCO"
            If GameOption.VComputerCoach = 5 Then VCoachFile = Application.StartupPath & "\HOFChuck.XCO"
            If GameOption.VComputerCoach = 6 Then VCoachFile = Application.StartupPath & "\HOFTom.XCO"
        End If
        ' VCOACH records whichever path was chosen, which may be the fallback or a value left over
        ' from an earlier call.
        StatsFileWrite.WriteLine(" <VCOACH>" & VCoachFile.Trim & "</VCOACH>")

        ' Team may hold either team after the block above, so the home team is reloaded before its
        ' Coach field is read. Values outside 1–6 leave HCoachFile as it was before this call.
        If (GameOption.HComputerCoach = 1) Or (GameOption.HComputerCoach = 2) Then
            'CustomCoach
            FileGet(TeamNum, Team, HomeTeam)
            ' This is the same "Coaches\" join as the visitor's, now using the home team's Coach
            ' field.
            HCoachFile = FilePath & "Coaches\" & Team.Coach.Trim
            Try
                ' As with the visitor, a successful load leaves xmlHCoach holding the coach
                ' document after the routine returns.
                xmlHCoach.Load(HCoachFile)
            Catch Ex
                ' Only the path changes here; the fallback file is not loaded into xmlHCoach.
                HCoachFile = Application.StartupPath & "\HOFBud.XCO"
            End Try
        Else
            ' Values 3–6 select the same bundled files as on the visitor side, so both sides can
            ' use the same coach.
            If GameOption.HComputerCoach = 3 Then HCoachFile = Application.StartupPath & "\HOFBud.XCO"
            If GameOption.HComputerCoach = 4 Then HCoachFile = Application.StartupPath & "\HOFJohn.XCO"
            If GameOption.HComputerCoach = 5 Then HCoachFile = Application.StartupPath & "\HOFChuck.XCO"
            If GameOption.HComputerCoach = 6 Then HCoachFile = Application.StartupPath & "\HOFTom.XCO"
        End If
        ' HCOACH follows VCOACH, keeping the visitor-then-home order used throughout the file.
        StatsFileWrite.WriteLine(" <HCOACH>" & HCoachFile.Trim & "</HCOACH>")

        ' 1 gives 20 and 2 gives LOS. Any other value gives KICK.
        If GameOption.MissedFG = 1 Then StatsFileWrite.WriteLine(" <AFTERFG> 20</AFTERFG>") Else If GameOption.MissedFG = 2 Then StatsFileWrite.WriteLine(" <AFTERFG> LOS</AFTERFG>") Else StatsFileWrite.WriteLine(" <AFTERFG> KICK</AFTERFG>")
        ' RunIndex and FGIndex are written unmapped, as their stored numbers.
        StatsFileWrite.WriteLine(" <RUNINDEX>" & GameOption.RunIndex.ToString & "</RUNINDEX>")
        ' ToString on a number writes no leading space, unlike the Str calls used elsewhere in
        ' this routine.
        StatsFileWrite.WriteLine(" <FGINDEX>" & GameOption.FGIndex.ToString & "</FGINDEX>")
        ' Only 1 gives BACKLINE; every other value gives GOALLINE.
        If GameOption.GoalPost = 1 Then StatsFileWrite.WriteLine(" <GOALPOSTS> BACKLINE</GOALPOSTS>") Else StatsFileWrite.WriteLine(" <GOALPOSTS> GOALLINE</GOALPOSTS>")
        ' Values 1–4 map to ONE, NONE, CONTINUOUS and 2013. Any other value, including 0, gives
        ' 2013CONTINUOUS.
        If GameOption.OTOptions = 1 Then StatsFileWrite.WriteLine(" <OTRULES> ONE</OTRULES>") Else If GameOption.OTOptions = 2 Then StatsFileWrite.WriteLine(" <OTRULES> NONE</OTRULES>") Else If GameOption.OTOptions = 3 Then StatsFileWrite.WriteLine(" <OTRULES> CONTINUOUS</OTRULES>") Else If GameOption.OTOptions = 4 Then StatsFileWrite.WriteLine(" <OTRULES> 2013</OTRULES>") Else StatsFileWrite.WriteLine(" <OTRULES> 2013CONTINUOUS</OTRULES>")
        ' A month outside 1–12 is written as SEPTEMBER.
        Select Case GameOption.Month
            ' Case Is = 1 behaves like Case 1. Each month name is written with one leading space
            ' inside the tag.
            Case Is = 1
                StatsFileWrite.WriteLine(" <MONTH> JANUARY</MONTH>")
            Case Is = 2
                StatsFileWrite.WriteLine(" <MONTH> FEBRUARY</MONTH>")
            Case Is = 3
                StatsFileWrite.WriteLine(" <MONTH> MARCH</MONTH>")
            Case Is = 4
                StatsFileWrite.WriteLine(" <MONTH> APRIL</MONTH>")
            Case Is = 5
                StatsFileWrite.WriteLine(" <MONTH> MAY</MONTH>")
            Case Is = 6
                StatsFileWrite.WriteLine(" <MONTH> JUNE</MONTH>")
            Case Is = 7
                StatsFileWrite.WriteLine(" <MONTH> JULY</MONTH>")
            Case Is = 8
                StatsFileWrite.WriteLine(" <MONTH> AUGUST</MONTH>")
            Case Is = 9
                StatsFileWrite.WriteLine(" <MONTH> SEPTEMBER</MONTH>")
            Case Is = 10
                StatsFileWrite.WriteLine(" <MONTH> OCTOBER</MONTH>")
            Case Is = 11
                StatsFileWrite.WriteLine(" <MONTH> NOVEMBER</MONTH>")
            Case Is = 12
                StatsFileWrite.WriteLine(" <MONTH> DECEMBER</MONTH>")
            Case Else
                StatsFileWrite.WriteLine(" <MONTH> SEPTEMBER</MONTH>")
        End Select

        ' The quarter length is written as TimeQuarter × 60, so 15 gives 900. TIMEREMAINING and
        ' PREVIOUSTIMEREMAINING below use the same value.
        StatsFileWrite.WriteLine(" <TIMEQUARTER> " & (GameOption.TimeQuarter * 60).ToString & "</TIMEQUARTER>")
        ' StopClock1st is a string that is only trimmed, with no minute scaling like the quarter
        ' values.
        StatsFileWrite.WriteLine(" <STOP1ST>" & GameOption.StopClock1st.Trim & "</STOP1ST>")
        ' STOPCLOCKOB always contains exactly four Q children, one per regular quarter.
        StatsFileWrite.WriteLine(" <STOPCLOCKOB>")
        ' One entry per quarter, indexes 1–4, each scaled by 60, so 2 gives 120.
        StatsFileWrite.WriteLine("  <Q> " & (60 * GameOption.StopClockOB(1)).ToString & "</Q>")
        StatsFileWrite.WriteLine("  <Q> " & (60 * GameOption.StopClockOB(2)).ToString & "</Q>")
        StatsFileWrite.WriteLine("  <Q> " & (60 * GameOption.StopClockOB(3)).ToString & "</Q>")
        StatsFileWrite.WriteLine("  <Q> " & (60 * GameOption.StopClockOB(4)).ToString & "</Q>")
        StatsFileWrite.WriteLine(" </STOPCLOCKOB>")
        ' TwoMinuteWarning is written as stored, with no mapping.
        StatsFileWrite.WriteLine(" <TWOMIN>" & GameOption.TwoMinuteWarning & "</TWOMIN>")
        ' PBP is always written empty in a new file.
        StatsFileWrite.WriteLine(" <PBP></PBP>")
        ' Only 0 and 1 write a FATIGUE element; any other value leaves it out entirely. WEATHER
        ' and DEFER below follow the same pattern, with DEFER using 1 for ON and 0 for OFF.
        If GameOption.FatigueSystem = 0 Then StatsFileWrite.WriteLine(" <FATIGUE> ON</FATIGUE>") Else If GameOption.FatigueSystem = 1 Then StatsFileWrite.WriteLine(" <FATIGUE> OFF</FATIGUE>")
        If GameOption.WeatherSystem = 0 Then StatsFileWrite.WriteLine(" <WEATHER> ON</WEATHER>") Else If GameOption.WeatherSystem = 1 Then StatsFileWrite.WriteLine(" <WEATHER> OFF</WEATHER>")
        If GameOption.Defer = 1 Then StatsFileWrite.WriteLine(" <DEFER> ON</DEFER>") Else If GameOption.Defer = 0 Then StatsFileWrite.WriteLine(" <DEFER> OFF</DEFER>")

        ' PlayClock 0–5 maps to 25–50 seconds in steps of 5. Any other value writes no PLAYCLOCK
        ' element.
        If GameOption.PlayClock = 0 Then StatsFileWrite.WriteLine(" <PLAYCLOCK> 25</PLAYCLOCK>")
        ' Each PlayClock value has its own If, so one value writes at most one PLAYCLOCK element.
        If GameOption.PlayClock = 1 Then StatsFileWrite.WriteLine(" <PLAYCLOCK> 30</PLAYCLOCK>")
        If GameOption.PlayClock = 2 Then StatsFileWrite.WriteLine(" <PLAYCLOCK> 35</PLAYCLOCK>")
        If GameOption.PlayClock = 3 Then StatsFileWrite.WriteLine(" <PLAYCLOCK> 40</PLAYCLOCK>")
        If GameOption.PlayClock = 4 Then StatsFileWrite.WriteLine(" <PLAYCLOCK> 45</PLAYCLOCK>")
        If GameOption.PlayClock = 5 Then StatsFileWrite.WriteLine(" <PLAYCLOCK> 50</PLAYCLOCK>")

        ' PENALTY is nested inside GAMEOPTIONS, so readers must look for it under that element.
        StatsFileWrite.WriteLine(" <PENALTY>")
        ' Penalty values are written exactly as stored, with no mapping.
        StatsFileWrite.WriteLine("  <OHOLDING>" & GameOption.OHolding & "</OHOLDING>")
        ' Each offensive penalty is paired with a LOD companion written right after it. The pairs
        ' keep the same order as the fields.
        StatsFileWrite.WriteLine("  <OHOLDINGLOD>" & GameOption.OHoldingLOD & "</OHOLDINGLOD>")
        StatsFileWrite.WriteLine("  <OFALSESTART>" & GameOption.OFalseStart & "</OFALSESTART>")
        StatsFileWrite.WriteLine("  <OFALSESTARTLOD>" & GameOption.OFalseStartLOD & "</OFALSESTARTLOD>")
        StatsFileWrite.WriteLine("  <OPASSINTERFERENCE>" & GameOption.OPassInterference & "</OPASSINTERFERENCE>")
        StatsFileWrite.WriteLine("  <OPASSINTERFERENCELOD>" & GameOption.OPassInterferenceLOD & "</OPASSINTERFERENCELOD>")
        StatsFileWrite.WriteLine("  <ODELAY>" & GameOption.ODelay & "</ODELAY>")
        StatsFileWrite.WriteLine("  <ODELAYLOD>" & GameOption.ODelayLOD & "</ODELAYLOD>")
        StatsFileWrite.WriteLine("  <OGROUNDING>" & GameOption.OGrounding & "</OGROUNDING>")
        StatsFileWrite.WriteLine("  <OGROUNDINGLOD>" & GameOption.OGroundingLOD & "</OGROUNDINGLOD>")
        StatsFileWrite.WriteLine("  <OPERSONALFOUL>" & GameOption.OPersonalFoul & "</OPERSONALFOUL>")
        StatsFileWrite.WriteLine("  <OPERSONALFOULLOD>" & GameOption.OPersonalFoulLOD & "</OPERSONALFOULLOD>")

        ' Each defensive penalty is paired with a 1ST companion instead of a LOD one.
        StatsFileWrite.WriteLine("  <DHOLDING>" & GameOption.DHolding & "</DHOLDING>")
        StatsFileWrite.WriteLine("  <DHOLDING1ST>" & GameOption.DHolding1ST & "</DHOLDING1ST>")
        StatsFileWrite.WriteLine("  <DOFFSIDES>" & GameOption.DOffsides & "</DOFFSIDES>")
        StatsFileWrite.WriteLine("  <DOFFSIDES1ST>" & GameOption.DOffsides1ST & "</DOFFSIDES1ST>")
        StatsFileWrite.WriteLine("  <DPASSINTERFERENCE>" & GameOption.DPassInerference & "</DPASSINTERFERENCE>")
        StatsFileWrite.WriteLine("  <DPASSINTERFERENCE1ST>" & GameOption.DPassInterference1ST & "</DPASSINTERFERENCE1ST>")
        StatsFileWrite.WriteLine("  <DTOOMANYMEN>" & GameOption.DTooManyMen & "</DTOOMANYMEN>")
        StatsFileWrite.WriteLine("  <DTOOMANYMEN1ST>" & GameOption.DTooManyMen1ST & "</DTOOMANYMEN1ST>")
        StatsFileWrite.WriteLine("  <DFACEMASKMINOR>" & GameOption.DFaceMaskMinor & "</DFACEMASKMINOR>")
        StatsFileWrite.WriteLine("  <DFACEMASKMINOR1ST>" & GameOption.DFaceMaskMinor1ST & "</DFACEMASKMINOR1ST>")
        StatsFileWrite.WriteLine("  <DFACEMASKMAJOR>" & GameOption.DFaceMaskMajor & "</DFACEMASKMAJOR>")
        StatsFileWrite.WriteLine("  <DFACEMASKMAJOR1ST>" & GameOption.DFaceMaskMajor1ST & "</DFACEMASKMAJOR1ST>")
        StatsFileWrite.WriteLine("  <DPERSONALFOUL>" & GameOption.DPersonalFoul & "</DPERSONALFOUL>")
        StatsFileWrite.WriteLine("  <DPERSONALFOUL1ST>" & GameOption.DPersonalFoul1ST & "</DPERSONALFOUL1ST>")
        ' The two kick-out-of-bounds values close the PENALTY list, and like the others they are
        ' written without mapping.
        StatsFileWrite.WriteLine("  <KKOB>" & GameOption.KickOB & "</KKOB>")
        StatsFileWrite.WriteLine("  <KKOBREKICK>" & GameOption.KickOBRekick & "</KKOBREKICK>")

        ' The closing tag is indented one level, matching the opening PENALTY tag.
        StatsFileWrite.WriteLine(" </PENALTY>")

        ' From here on the file describes the game's running state instead of its options.
        StatsFileWrite.WriteLine("</GAMEOPTIONS>")

        ' The in-game state starts blank or at opening values: a full quarter of time remaining,
        ' quarter 1, three timeouts per side, and 0 for TOUCHDOWN and PENALTYENFORCEDKO.
        StatsFileWrite.WriteLine("<SETTINGSDATA>")
        ' This FILEID is written empty, unlike the header FILEID, which holds the full path.
        StatsFileWrite.WriteLine(" <FILEID></FILEID>")

        ' Five W slots are written, all empty.
        StatsFileWrite.WriteLine("  <WEATHER>")
        StatsFileWrite.WriteLine("    <W></W>")
        StatsFileWrite.WriteLine("    <W></W>")
        StatsFileWrite.WriteLine("    <W></W>")
        StatsFileWrite.WriteLine("    <W></W>")
        StatsFileWrite.WriteLine("    <W></W>")
        StatsFileWrite.WriteLine("  </WEATHER>")

        ' The kickoff and choice fields are written empty, so no opening-kick decision is stored
        ' yet.
        StatsFileWrite.WriteLine("  <RECEIVEDFIRSTKO></RECEIVEDFIRSTKO>")
        StatsFileWrite.WriteLine("  <DEFERRED></DEFERRED>")
        StatsFileWrite.WriteLine("  <RECEIVEDFIRSTCHOICE></RECEIVEDFIRSTCHOICE>")
        StatsFileWrite.WriteLine("  <SAFETYKO></SAFETYKO>")
        StatsFileWrite.WriteLine("  <PENALTYENFORCEDKO>0</PENALTYENFORCEDKO>")
        StatsFileWrite.WriteLine("  <HOMETEAMWIND></HOMETEAMWIND>")
        ' DOWN, TOGO and YARDLINE and their old counterparts are all blank at creation.
        StatsFileWrite.WriteLine("  <DOWN></DOWN>")
        StatsFileWrite.WriteLine("  <OLDDOWN></OLDDOWN>")
        StatsFileWrite.WriteLine("  <TOGO></TOGO>")
        StatsFileWrite.WriteLine("  <OLDTOGO></OLDTOGO>")
        StatsFileWrite.WriteLine("  <TOUCHDOWN>0</TOUCHDOWN>")
        StatsFileWrite.WriteLine("  <YARDLINE></YARDLINE>")
        StatsFileWrite.WriteLine("  <YARDAGEGAINED></YARDAGEGAINED>")
        StatsFileWrite.WriteLine("  <OLDYARDLINE></OLDYARDLINE>")
        StatsFileWrite.WriteLine("  <TIMEREMAINING> " & (GameOption.TimeQuarter * 60).ToString & "</TIMEREMAINING>")
        StatsFileWrite.WriteLine("  <PREVIOUSTIMEREMAINING> " & (GameOption.TimeQuarter * 60).ToString & "</PREVIOUSTIMEREMAINING>")
        ' Both time-used counters start at 0, while the time-remaining pair starts at a full
        ' quarter.
        StatsFileWrite.WriteLine("  <TIMEUSED>0</TIMEUSED>")
        StatsFileWrite.WriteLine("  <TIMEUSEDHUDDLE>0</TIMEUSEDHUDDLE>")
        StatsFileWrite.WriteLine("  <QUARTER>1</QUARTER>")
        ' PLAYERCURRENTRECORD is blank, so no player is selected in a new file.
        StatsFileWrite.WriteLine("  <PLAYERCURRENTRECORD></PLAYERCURRENTRECORD>")
        ' Each side gets five score slots, all empty, followed by its timeout count.
        StatsFileWrite.WriteLine("  <VQ1SCORE></VQ1SCORE>")
        StatsFileWrite.WriteLine("  <VQ2SCORE></VQ2SCORE>")
        StatsFileWrite.WriteLine("  <VQ3SCORE></VQ3SCORE>")
        StatsFileWrite.WriteLine("  <VQ4SCORE></VQ4SCORE>")
        StatsFileWrite.WriteLine("  <VQ5SCORE></VQ5SCORE>")
        StatsFileWrite.WriteLine("  <VTIMEOUTS>3</VTIMEOUTS>")
        StatsFileWrite.WriteLine("  <HQ1SCORE></HQ1SCORE>")
        StatsFileWrite.WriteLine("  <HQ2SCORE></HQ2SCORE>")
        StatsFileWrite.WriteLine("  <HQ3SCORE></HQ3SCORE>")
        StatsFileWrite.WriteLine("  <HQ4SCORE></HQ4SCORE>")
        StatsFileWrite.WriteLine("  <HQ5SCORE></HQ5SCORE>")
        StatsFileWrite.WriteLine("  <HTIMEOUTS>3</HTIMEOUTS>")
        ' The penalty-in-progress fields are written empty, and the element names are kept exactly
        ' as the tags spell them.
        StatsFileWrite.WriteLine("  <PENLTYON></PENLTYON>")
        StatsFileWrite.WriteLine("  <PENLTYYARDS></PENLTYYARDS>")
        StatsFileWrite.WriteLine("  <PENALTYSTRING></PENALTYSTRING>")
        StatsFileWrite.WriteLine("  <YARDSWOPENALTY></YARDSWOPENALTY>")
        StatsFileWrite.WriteLine("  <OLDYARDAGEGAINED></OLDYARDAGEGAINED>")
        StatsFileWrite.WriteLine("  <DOWNINFLUENCE></DOWNINFLUENCE>")
        StatsFileWrite.WriteLine("  <WINDFACTOR></WINDFACTOR>")

        ' OFFENSEDATA and DEFENSEDATA sit inside SETTINGSDATA, not inside TEAMDATA.
        StatsFileWrite.WriteLine("  <OFFENSEDATA>")
        ' Eleven entries, indexes 0–10. Str keeps a leading space for non-negative numbers, so 5
        ' is written as " 5".
        For Counter1 = 0 To 10
            ' Only OFFENSENUMBER carries data, taken from OffenseNumber, which must be filled
            ' before the call. The zone and name for each entry are empty.
            StatsFileWrite.WriteLine("   <OFFENSENUMBER>" & Str(OffenseNumber(Counter1)) & "</OFFENSENUMBER>")
            StatsFileWrite.WriteLine("   <OZONE></OZONE>")
            StatsFileWrite.WriteLine("   <OFFENSENAME></OFFENSENAME>")
        Next

        StatsFileWrite.WriteLine("  </OFFENSEDATA>")
        ' DEFENSEDATA carries no values at all when a file is created.
        StatsFileWrite.WriteLine("  <DEFENSEDATA>")

        ' Eleven blank defensive entries match the eleven offensive ones.
        For Counter1 = 0 To 10
            StatsFileWrite.WriteLine("   <DEFENSENUMBER></DEFENSENUMBER>")
            StatsFileWrite.WriteLine("   <DZONE></DZONE>")
            StatsFileWrite.WriteLine("   <DEFENSENAME></DEFENSENAME>")
            StatsFileWrite.WriteLine("   <DEFENSESPECIAL></DEFENSESPECIAL>")
        Next

        StatsFileWrite.WriteLine("  </DEFENSEDATA>")
        ' The formation and package selections start blank on both sides.
        StatsFileWrite.WriteLine("  <OFORMATION></OFORMATION>")
        StatsFileWrite.WriteLine("  <OPACKAGE></OPACKAGE>")
        StatsFileWrite.WriteLine("  <DPACKAGE></DPACKAGE>")
        StatsFileWrite.WriteLine("  <DFORMATION></DFORMATION>")
        StatsFileWrite.WriteLine("  <DEFENSEREADY></DEFENSEREADY>")

        ' PLAYERSTATUS gets one entry per roster slot, visitor slots 1–100 and then home slots
        ' 1–100, which is the same order as PlayerList and PLAYERDATA. An empty slot adds "-". A
        ' filled slot adds its league status shifted down one step, with "1" becoming "G", "2"
        ' becoming "1", up to "5" becoming "4". Other status values pass through unchanged. For
        ' example, visitor slots holding statuses "1" and "3" followed by an empty slot give
        ' "G2-".
        For Counter1 = 1 To 2
            ' Team is reloaded for each side, so the status string is built from current roster
            ' records and not from whatever Team held before.
            If Counter1 = 1 Then FileGet(TeamNum, Team, VisitTeam)
            If Counter1 = 2 Then FileGet(TeamNum, Team, HomeTeam)

            ' Slots 1–100 of Team.Players are read, and index 0 is never visited.
            For Counter2 = 1 To 100
                ' A record number of 0 marks an empty roster slot.
                If Team.Players(Counter2) <> 0 Then
                    ' Player is overwritten for each filled slot, and the status fields below are
                    ' read from it.
                    FileGet(PlayerNum, Player, Team.Players(Counter2))
                    ' For LeagueCurrentRecord outside 1–5 no Case matches. PlayerStatus1 then
                    ' keeps the value from the previous filled slot, or Nothing before the first
                    ' one.
                    Select Case LeagueCurrentRecord
                        Case 1
                            PlayerStatus1 = Player.League1Status
                        Case 2
                            PlayerStatus1 = Player.League2Status
                        Case 3
                            PlayerStatus1 = Player.League3Status
                        Case 4
                            PlayerStatus1 = Player.League4Status
                        Case 5
                            PlayerStatus1 = Player.League5Status
                    End Select

                    ' The comparisons are on strings. A status stored as "3" matches, but one with
                    ' extra characters, such as "3 ", does not and passes through whole.
                    Select Case PlayerStatus1
                        Case Is = "1"
                            PlayerStatus1 = "G"
                        Case Is = "2"
                            PlayerStatus1 = "1"
                        Case Is = "3"
                            PlayerStatus1 = "2"
                        Case Is = "4"
                            PlayerStatus1 = "3"
                        Case Is = "5"
                            PlayerStatus1 = "4"
                    End Select
                    ' PlayerStatusText starts as Nothing, and & treats Nothing as an empty string,
                    ' so the first append needs no initial value.
                    PlayerStatusText = PlayerStatusText & PlayerStatus1
                Else
                    ' The "-" keeps the string position-aligned with the roster slots, so
                    ' character n belongs to slot n.
                    PlayerStatusText = PlayerStatusText & "-"
                End If
            Next
        Next

        ' The string has 200 characters only when every passed-through status is exactly one
        ' character long.
        StatsFileWrite.WriteLine("  <PLAYERSTATUS>" & PlayerStatusText & "</PLAYERSTATUS>")

        ' VISITSETTINGS and HOMESETTINGS each hold 100 pairs, one per roster slot in slot order.
        StatsFileWrite.WriteLine("  <VISITSETTINGS>")
        ' The visitor pairs carry no values, whatever VInTheGame and VisitCarries hold.
        For Counter1 = 1 To 100
            StatsFileWrite.WriteLine("   <VINTHEGAME></VINTHEGAME>")
            StatsFileWrite.WriteLine("   <VISITCARRIES></VISITCARRIES>")
        Next
        StatsFileWrite.WriteLine("  </VISITSETTINGS>")
        StatsFileWrite.WriteLine("  <HOMESETTINGS>")
        For Counter1 = 1 To 100
            ' After the SCHEDULE reset these come out as " 0", because Str keeps the sign space.
            ' The visitor block above always writes 100 empty pairs.
            StatsFileWrite.WriteLine("   <HINTHEGAME>" & Str(HInTheGame(Counter1)) & "</HINTHEGAME>")
            StatsFileWrite.WriteLine("   <HOMECARRIES>" & Str(HomeCarries(Counter1)) & "</HOMECARRIES>")
        Next

        ' The home block is closed before the single-value settings that follow.
        StatsFileWrite.WriteLine("  </HOMESETTINGS>")
        ' OffensiveTeam is taken from shared state as it stands when the routine runs.
        StatsFileWrite.WriteLine("  <OFFENSIVETEAM>" & OffensiveTeam & "</OFFENSIVETEAM>")
        ' Every element from here to the end of SETTINGSDATA is written empty.
        StatsFileWrite.WriteLine("  <CBS></CBS>")
        StatsFileWrite.WriteLine("  <PLAYCURRENTRECORD></PLAYCURRENTRECORD>")
        StatsFileWrite.WriteLine("  <PLAYBYPLAY></PLAYBYPLAY>")
        StatsFileWrite.WriteLine("  <PLAYTYPE></PLAYTYPE>")
        StatsFileWrite.WriteLine("  <CHAT></CHAT>")
        StatsFileWrite.WriteLine("  <VDEFCOVER></VDEFCOVER>")
        StatsFileWrite.WriteLine("  <HDEFCOVER></HDEFCOVER>")
        StatsFileWrite.WriteLine("  <HOSTIS></HOSTIS>")
        StatsFileWrite.WriteLine("  <REMOTEIS></REMOTEIS>")
        StatsFileWrite.WriteLine("  <OFFENSESPEEDSETTING></OFFENSESPEEDSETTING>")
        StatsFileWrite.WriteLine("  <OFFPLAYER></OFFPLAYER>")
        StatsFileWrite.WriteLine("  <DEFPLAYER></DEFPLAYER>")
        StatsFileWrite.WriteLine("  <CARRIER></CARRIER>")
        StatsFileWrite.WriteLine("  <THEGUYWHOWONMATCH></THEGUYWHOWONMATCH>")
        StatsFileWrite.WriteLine("  <THEGUYWHOWONMATCH></THEGUYWHOWONMATCH>")
        StatsFileWrite.WriteLine("  <RESULTNUMBER></RESULTNUMBER>")
        StatsFileWrite.WriteLine("  <PENALTYNUMBER></PENALTYNUMBER>")
        StatsFileWrite.WriteLine("  <RUNRESULT></RUNRESULT>")
        StatsFileWrite.WriteLine("  <PASSRESULT></PASSRESULT>")
        StatsFileWrite.WriteLine("  <PTRETURNRESULT></PTRETURNRESULT>")
        StatsFileWrite.WriteLine("  <KORETURNRESULT></KORETURNRESULT>")
        StatsFileWrite.WriteLine("  <MATCHUPTRACKER></MATCHUPTRACKER>")
        StatsFileWrite.WriteLine("  <WINNINGCOLUMN></WINNINGCOLUMN>")
        ' SETTINGSDATA closes here. The team blocks that follow are siblings of it under
        ' STATSDATA.
        StatsFileWrite.WriteLine("</SETTINGSDATA>")

        ' Teams are written visitor first and home second, matching PLAYERSTATUS and PlayerList.
        For Counter1 = 1 To 2
            ' The two If lines pick the side for this pass. Counter1 also serves as the side index
            ' passed to PlatoonMan and used for the PlayerList offset.
            If Counter1 = 1 Then PlayerTeam = VisitTeam
            If Counter1 = 2 Then PlayerTeam = HomeTeam
            ' Reloading Team for each side is required, because every field written in this pass
            ' comes from it.
            FileGet(TeamNum, Team, PlayerTeam)
            ' TextBox3 is used to convert the colors. FromWin32 reads the value in BGR order, so
            ' &H0000FF becomes red and is written below as #FF0000. Afterwards TextBox3 is left
            ' showing the last team's colors, which is the home team.
            TextBox3.BackColor = ColorTranslator.FromWin32(Team.NewKolor)
            TextBox3.ForeColor = ColorTranslator.FromWin32(Team.NewKolor2)
            ' One TEAMDATA element is written per side, visitor first.
            StatsFileWrite.WriteLine("  <TEAMDATA>")
            ' Trimmer receives the value along with the opening and closing tag text, and its
            ' result is written as the whole element after the indent.
            StatsFileWrite.WriteLine("   " & Trimmer(System.Security.SecurityElement.Escape(Team.TeamName.Trim), "<TEAMNAME>", "</TEAMNAME>"))
            StatsFileWrite.WriteLine("   " & Trimmer(Team.TeamInitials.Trim, "<TEAMINITIALS>", "</TEAMINITIALS>"))
            StatsFileWrite.WriteLine("   " & Trimmer(Team.Helmet.Trim, "<HELMET>", "</HELMET>"))

            ' The team's record number is converted with ToString, so it has no leading space.
            StatsFileWrite.WriteLine("   " & Trimmer(PlayerTeam.ToString, "<TEAMNUMBER>", "</TEAMNUMBER>"))
            ' FromWin32 produces ARGB colors rather than named ones, so ToHtml gives "#RRGGBB"
            ' text instead of a color name.
            StatsFileWrite.WriteLine("   <KOLOR>" & ColorTranslator.ToHtml(TextBox3.BackColor) & "</KOLOR>")
            StatsFileWrite.WriteLine("   <KOLOR2>" & ColorTranslator.ToHtml(TextBox3.ForeColor) & "</KOLOR2>")

            ' Str adds the usual leading space, so a climate value of 2 is written as " 2".
            StatsFileWrite.WriteLine("   <HOT>" & Str(Team.Hot) & "</HOT>")
            StatsFileWrite.WriteLine("   <COLD>" & Str(Team.Cold) & "</COLD>")
            StatsFileWrite.WriteLine("   <PRECIPITATION>" & Str(Team.Precipitation) & "</PRECIPITATION>")
            StatsFileWrite.WriteLine("   <WIND>" & Str(Team.Wind) & "</WIND>")
            StatsFileWrite.WriteLine("   <TURF>" & Str(Team.Turf) & "</TURF>")
            ' The stadium goes through Trimmer without escaping, unlike the team name.
            StatsFileWrite.WriteLine("   " & Trimmer(Team.Stadium.Trim, "<STADIUM>", "</STADIUM>"))
            ' Addition binds tighter than &, so the sum is written rather than the two numbers
            ' side by side. The offsets place the stored values on the PLATOONS NUM numbering,
            ' where offensive sets are 1–5 and defensive sets are 6–10. For example,
            ' InitialDefense 1 gives 7, the '4-3' set.
            StatsFileWrite.WriteLine("   <INITIALOFFENSE>" & Team.InitialOffense + 1 & "</INITIALOFFENSE>")
            StatsFileWrite.WriteLine("   <INITIALDEFENSE>" & Team.InitialDefense + 6 & "</INITIALDEFENSE>")

            ' PLAYERS holds exactly 100 PLAYERNUMBER entries, one per roster slot.
            StatsFileWrite.WriteLine("    <PLAYERS>")
            For Counter2 = 1 To 100
                ' The record number is written through & with no Str, so no space is added, and an
                ' empty slot writes 0.
                StatsFileWrite.WriteLine("     <PLAYERNUMBER>" & Team.Players(Counter2) & "</PLAYERNUMBER>")
                ' Visitor players fill PlayerList 1–100 and home players fill 101–200. For
                ' example, home slot 7 lands at (2 - 1) * 100 + 7 = 107. PLAYERDATA below reads
                ' this list, so this loop must run before it.
                PlayerList((Counter1 - 1) * 100 + Counter2) = Team.Players(Counter2)
            Next

            StatsFileWrite.WriteLine("    </PLAYERS>")
            ' There are 18 platoons in a fixed NUM order, 1–18, and each lists exactly 11 entries
            ' from package indexes 0–10. INITIALOFFENSE and INITIALDEFENSE point into this
            ' numbering.
            StatsFileWrite.WriteLine("    <PLATOONS NUM='1' ID='Pro Set'>")
            For Counter2 = 0 To 10
                ' PlatoonMan is called with the package entry and the side index. Its result is
                ' written with ToString, so each platoon line depends on it.
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.OPackage1(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            ' Every following platoon repeats this pattern, and only the Team package field, NUM
            ' and ID change.
            StatsFileWrite.WriteLine("    <PLATOONS NUM='2' ID='Short'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.OPackage2(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='3' ID='Long'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.OPackage3(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='4' ID='Spread'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.OPackage4(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='5' ID='Ace'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.OPackage5(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            ' The defensive sets begin here at NUM 6, matching the +6 offset applied to
            ' InitialDefense.
            StatsFileWrite.WriteLine("    <PLATOONS NUM='6' ID='3-4'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.DPackage1(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='7' ID='4-3'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.DPackage2(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='8' ID='5-2'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.DPackage3(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='9' ID='Nickel'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.DPackage4(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='10' ID='Dime'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.DPackage5(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            ' NUM 11–15 are special-teams units, and the backup lists that follow take NUM 16–18.
            StatsFileWrite.WriteLine("    <PLATOONS NUM='11' ID='KO Return'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.KORetPackage(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='12' ID='PT Return'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.PTRetPackage(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='13' ID='KO Cover'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.KOPackage(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='14' ID='PT Cover'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.PTPackage(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='15' ID='Field Goal'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.FieldGoal(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            ' The substitute lists come from the backup arrays and are also limited to indexes
            ' 0–10.
            StatsFileWrite.WriteLine("    <PLATOONS NUM='16' ID='Off Subs'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.OBackups(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='17' ID='Def Subs'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.DBackups(Counter2), Counter1).ToString & "</PLATOON>")
            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            StatsFileWrite.WriteLine("    <PLATOONS NUM='18' ID='Spec Subs'>")
            For Counter2 = 0 To 10
                StatsFileWrite.WriteLine("      <PLATOON>" & PlatoonMan(Team.SBackups(Counter2), Counter1).ToString & "</PLATOON>")

            Next
            StatsFileWrite.WriteLine("    </PLATOONS>")
            ' Each pass closes its own TEAMDATA, so the file holds two of them, side by side.
            StatsFileWrite.WriteLine("  </TEAMDATA>")

        Next

        ' PLAYERDATA comes after both TEAMDATA blocks, because it reads the PlayerList they
        ' filled.
        StatsFileWrite.WriteLine("  <PLAYERDATA>")
        ' Exactly 200 PLAYER elements are written, and NUM is the PlayerList slot. This keeps NUM
        ' 1–100 for the visitor and 101–200 for the home team, even when slots are empty.
        For Counter1 = 1 To 200
            ' PlayerList is a shared array. Only the team loop above refreshes it, so this loop
            ' must follow that loop in the same call.
            If PlayerList(Counter1) <> 0 Then
                ' Player is reloaded for each filled slot, so every field below belongs to this
                ' record number.
                FileGet(PlayerNum, Player, PlayerList(Counter1))
                ' NUM is the slot index. The player's record number goes into NUMBR.
                StatsFileWrite.WriteLine("     <PLAYER NUM='" & Counter1.ToString & "'>")
                ' ToString writes the record number with no leading space.
                StatsFileWrite.WriteLine("       <NUMBR>" & PlayerList(Counter1).ToString & "</NUMBR>")
                ' First and last names are trimmed and escaped, unlike most of the player fields.
                StatsFileWrite.WriteLine("       <FIRST_NAME>" & System.Security.SecurityElement.Escape(Player.FirstName.Trim) & "</FIRST_NAME>")
                StatsFileWrite.WriteLine("       <LAST_NAME>" & System.Security.SecurityElement.Escape(Player.LastName.Trim) & "</LAST_NAME>")
                ' Position1 is written as stored, with no blank check, trim or escape.
                StatsFileWrite.WriteLine("       <POS1>" & Player.Position1 & "</POS1>")
                ' A first character of code 0 or 32 marks the field as blank, and a single space
                ' is written instead. Asc throws on an empty string, so these fields must hold at
                ' least one character.
                If (Asc(Mid(Player.Position2, 1, 1)) <> 0) And (Asc(Mid(Player.Position2, 1, 1)) <> 32) Then
                    ' Filled positions are trimmed, so trailing padding from the record does not
                    ' reach the file.
                    StatsFileWrite.WriteLine("       <POS2>" & Player.Position2.Trim & "</POS2>")
                Else
                    StatsFileWrite.WriteLine("       <POS2> </POS2>")
                End If
                If (Asc(Mid(Player.Position3, 1, 1)) <> 0) And (Asc(Mid(Player.Position3, 1, 1)) <> 32) Then
                    StatsFileWrite.WriteLine("       <POS3>" & Player.Position3.Trim & "</POS3>")
                Else
                    StatsFileWrite.WriteLine("       <POS3> </POS3>")
                End If

                If (Asc(Mid(Player.SecondaryPosition, 1, 1)) <> 0) And (Asc(Mid(Player.SecondaryPosition, 1, 1)) <> 32) Then
                    StatsFileWrite.WriteLine("       <SECONDARYPOSITION>" & Player.SecondaryPosition.Trim & "</SECONDARYPOSITION>")
                Else
                    StatsFileWrite.WriteLine("       <SECONDARYPOSITION> </SECONDARYPOSITION>")
                End If

                ' Only index 0 of each rating array is written here; the COLUMN strings below
                ' carry all 13.
                StatsFileWrite.WriteLine("       <RatX>" & Player.RatingX(0).ToString & "</RatX>")
                ' Each single rating takes index 0 of its array, the same value that opens the
                ' matching COLUMN string.
                StatsFileWrite.WriteLine("       <RatA>" & Player.RatingA(0).ToString & "</RatA>")
                StatsFileWrite.WriteLine("       <RatB>" & Player.RatingB(0).ToString & "</RatB>")
                StatsFileWrite.WriteLine("       <RatC>" & Player.RatingC(0).ToString & "</RatC>")
                StatsFileWrite.WriteLine("       <RatD>" & Player.RatingD(0).ToString & "</RatD>")
                StatsFileWrite.WriteLine("       <RatE>" & Player.RatingE(0).ToString & "</RatE>")
                ' CodeNumber and CardLink are trimmed but not escaped.
                StatsFileWrite.WriteLine("       <CODENUMBR>" & Player.CodeNumber.Trim & "</CODENUMBR>")
                StatsFileWrite.WriteLine("       <CARDLINK>" & Player.CardLink.Trim & "</CARDLINK>")
                ' Each COLUMN string holds 13 values, indexes 0–12, each passed through AddZero
                ' and each followed by "~", including a trailing "~" after the last one.
                StatsFileWrite.WriteLine("       <COLUMNA>" & AddZero(Player.RatingA(0)) & "~" & AddZero(Player.RatingA(1)) & "~" & AddZero(Player.RatingA(2)) & "~" & AddZero(Player.RatingA(3)) & "~" & AddZero(Player.RatingA(4)) & "~" & AddZero(Player.RatingA(5)) & "~" & AddZero(Player.RatingA(6)) & "~" & AddZero(Player.RatingA(7)) & "~" & AddZero(Player.RatingA(8)) & "~" & AddZero(Player.RatingA(9)) & "~" & AddZero(Player.RatingA(10)) & "~" & AddZero(Player.RatingA(11)) & "~" & AddZero(Player.RatingA(12)) & "~</COLUMNA>")
                StatsFileWrite.WriteLine("       <COLUMNB>" & AddZero(Player.RatingB(0)) & "~" & AddZero(Player.RatingB(1)) & "~" & AddZero(Player.RatingB(2)) & "~" & AddZero(Player.RatingB(3)) & "~" & AddZero(Player.RatingB(4)) & "~" & AddZero(Player.RatingB(5)) & "~" & AddZero(Player.RatingB(6)) & "~" & AddZero(Player.RatingB(7)) & "~" & AddZero(Player.RatingB(8)) & "~" & AddZero(Player.RatingB(9)) & "~" & AddZero(Player.RatingB(10)) & "~" & AddZero(Player.RatingB(11)) & "~" & AddZero(Player.RatingB(12)) & "~</COLUMNB>")
                StatsFileWrite.WriteLine("       <COLUMNC>" & AddZero(Player.RatingC(0)) & "~" & AddZero(Player.RatingC(1)) & "~" & AddZero(Player.RatingC(2)) & "~" & AddZero(Player.RatingC(3)) & "~" & AddZero(Player.RatingC(4)) & "~" & AddZero(Player.RatingC(5)) & "~" & AddZero(Player.RatingC(6)) & "~" & AddZero(Player.RatingC(7)) & "~" & AddZero(Player.RatingC(8)) & "~" & AddZero(Player.RatingC(9)) & "~" & AddZero(Player.RatingC(10)) & "~" & AddZero(Player.RatingC(11)) & "~" & AddZero(Player.RatingC(12)) & "~</COLUMNC>")
                StatsFileWrite.WriteLine("       <COLUMND>" & AddZero(Player.RatingD(0)) & "~" & AddZero(Player.RatingD(1)) & "~" & AddZero(Player.RatingD(2)) & "~" & AddZero(Player.RatingD(3)) & "~" & AddZero(Player.RatingD(4)) & "~" & AddZero(Player.RatingD(5)) & "~" & AddZero(Player.RatingD(6)) & "~" & AddZero(Player.RatingD(7)) & "~" & AddZero(Player.RatingD(8)) & "~" & AddZero(Player.RatingD(9)) & "~" & AddZero(Player.RatingD(10)) & "~" & AddZero(Player.RatingD(11)) & "~" & AddZero(Player.RatingD(12)) & "~</COLUMND>")
                StatsFileWrite.WriteLine("       <COLUMNE>" & AddZero(Player.RatingE(0)) & "~" & AddZero(Player.RatingE(1)) & "~" & AddZero(Player.RatingE(2)) & "~" & AddZero(Player.RatingE(3)) & "~" & AddZero(Player.RatingE(4)) & "~" & AddZero(Player.RatingE(5)) & "~" & AddZero(Player.RatingE(6)) & "~" & AddZero(Player.RatingE(7)) & "~" & AddZero(Player.RatingE(8)) & "~" & AddZero(Player.RatingE(9)) & "~" & AddZero(Player.RatingE(10)) & "~" & AddZero(Player.RatingE(11)) & "~" & AddZero(Player.RatingE(12)) & "~</COLUMNE>")

                ' The second rating set uses the same 13-value layout as COLUMNA through COLUMNE.
                StatsFileWrite.WriteLine("       <COLUMNA2>" & AddZero(Player.Rating2A(0)) & "~" & AddZero(Player.Rating2A(1)) & "~" & AddZero(Player.Rating2A(2)) & "~" & AddZero(Player.Rating2A(3)) & "~" & AddZero(Player.Rating2A(4)) & "~" & AddZero(Player.Rating2A(5)) & "~" & AddZero(Player.Rating2A(6)) & "~" & AddZero(Player.Rating2A(7)) & "~" & AddZero(Player.Rating2A(8)) & "~" & AddZero(Player.Rating2A(9)) & "~" & AddZero(Player.Rating2A(10)) & "~" & AddZero(Player.Rating2A(11)) & "~" & AddZero(Player.Rating2A(12)) & "~</COLUMNA2>")
                StatsFileWrite.WriteLine("       <COLUMNB2>" & AddZero(Player.Rating2B(0)) & "~" & AddZero(Player.Rating2B(1)) & "~" & AddZero(Player.Rating2B(2)) & "~" & AddZero(Player.Rating2B(3)) & "~" & AddZero(Player.Rating2B(4)) & "~" & AddZero(Player.Rating2B(5)) & "~" & AddZero(Player.Rating2B(6)) & "~" & AddZero(Player.Rating2B(7)) & "~" & AddZero(Player.Rating2B(8)) & "~" & AddZero(Player.Rating2B(9)) & "~" & AddZero(Player.Rating2B(10)) & "~" & AddZero(Player.Rating2B(11)) & "~" & AddZero(Player.Rating2B(12)) & "~</COLUMNB2>")
                StatsFileWrite.WriteLine("       <COLUMNC2>" & AddZero(Player.Rating2C(0)) & "~" & AddZero(Player.Rating2C(1)) & "~" & AddZero(Player.Rating2C(2)) & "~" & AddZero(Player.Rating2C(3)) & "~" & AddZero(Player.Rating2C(4)) & "~" & AddZero(Player.Rating2C(5)) & "~" & AddZero(Player.Rating2C(6)) & "~" & AddZero(Player.Rating2C(7)) & "~" & AddZero(Player.Rating2C(8)) & "~" & AddZero(Player.Rating2C(9)) & "~" & AddZero(Player.Rating2C(10)) & "~" & AddZero(Player.Rating2C(11)) & "~" & AddZero(Player.Rating2C(12)) & "~</COLUMNC2>")
                StatsFileWrite.WriteLine("       <COLUMND2>" & AddZero(Player.Rating2D(0)) & "~" & AddZero(Player.Rating2D(1)) & "~" & AddZero(Player.Rating2D(2)) & "~" & AddZero(Player.Rating2D(3)) & "~" & AddZero(Player.Rating2D(4)) & "~" & AddZero(Player.Rating2D(5)) & "~" & AddZero(Player.Rating2D(6)) & "~" & AddZero(Player.Rating2D(7)) & "~" & AddZero(Player.Rating2D(8)) & "~" & AddZero(Player.Rating2D(9)) & "~" & AddZero(Player.Rating2D(10)) & "~" & AddZero(Player.Rating2D(11)) & "~" & AddZero(Player.Rating2D(12)) & "~</COLUMND2>")
                StatsFileWrite.WriteLine("       <COLUMNE2>" & AddZero(Player.Rating2E(0)) & "~" & AddZero(Player.Rating2E(1)) & "~" & AddZero(Player.Rating2E(2)) & "~" & AddZero(Player.Rating2E(3)) & "~" & AddZero(Player.Rating2E(4)) & "~" & AddZero(Player.Rating2E(5)) & "~" & AddZero(Player.Rating2E(6)) & "~" & AddZero(Player.Rating2E(7)) & "~" & AddZero(Player.Rating2E(8)) & "~" & AddZero(Player.Rating2E(9)) & "~" & AddZero(Player.Rating2E(10)) & "~" & AddZero(Player.Rating2E(11)) & "~" & AddZero(Player.Rating2E(12)) & "~</COLUMNE2>")
                ' ADJECTIVE is always a single space, even for filled slots.
                StatsFileWrite.WriteLine("       <ADJECTIVE> </ADJECTIVE>")
                ' Age, Audible and the scalar fields after them go through & conversion as stored,
                ' with no trim or Str spacing.
                StatsFileWrite.WriteLine("       <AGE>" & Player.Age & "</AGE>")
                StatsFileWrite.WriteLine("       <AUDIBLE>" & Player.Audible & "</AUDIBLE>")
                If (Asc(Mid(Player.Draft, 1, 1)) <> 0) And (Asc(Mid(Player.Draft, 1, 1)) <> 32) Then
                    ' A filled DRAFT value is written untrimmed, unlike the position fields, so
                    ' any trailing padding is kept.
                    StatsFileWrite.WriteLine("       <DRAFT>" & Player.Draft & "</DRAFT>")
                Else
                    StatsFileWrite.WriteLine("       <DRAFT> </DRAFT>")
                End If

                StatsFileWrite.WriteLine("       <FATIGUE>" & Player.Fatigue & "</FATIGUE>")
                StatsFileWrite.WriteLine("       <FUMBLE>" & Player.Fumble & "</FUMBLE>")
                StatsFileWrite.WriteLine("       <INJURY>" & Player.Injury & "</INJURY>")
                StatsFileWrite.WriteLine("       <INTERCEPTION>" & Player.Interception & "</INTERCEPTION>")
                ' The kick and punt fields are written in letter-then-rating pairs.
                StatsFileWrite.WriteLine("       <KCLETTER>" & Player.KCLetter & "</KCLETTER>")
                StatsFileWrite.WriteLine("       <KCRATING>" & Player.KCRating & "</KCRATING>")
                StatsFileWrite.WriteLine("       <PCLETTER>" & Player.PCLetter & "</PCLETTER>")
                StatsFileWrite.WriteLine("       <PCRATING>" & Player.PCRating & "</PCRATING>")
                StatsFileWrite.WriteLine("       <KRLETTER>" & Player.KRLetter & "</KRLETTER>")
                StatsFileWrite.WriteLine("       <KRRATING>" & Player.KRRating & "</KRRATING>")
                StatsFileWrite.WriteLine("       <KRLONG>" & Player.KRLong & "</KRLONG>")
                ' KRLONGFREQ takes LongFreqKO, and PRLONGFREQ below takes LongFreqPT.
                StatsFileWrite.WriteLine("       <KRLONGFREQ>" & Player.LongFreqKO & "</KRLONGFREQ>")
                StatsFileWrite.WriteLine("       <PRLETTER>" & Player.PRLetter & "</PRLETTER>")
                StatsFileWrite.WriteLine("       <PRRATING>" & Player.PRRating & "</PRRATING>")
                StatsFileWrite.WriteLine("       <PRLONG>" & Player.PRLong & "</PRLONG>")
                StatsFileWrite.WriteLine("       <PRLONGFREQ>" & Player.LongFreqPT & "</PRLONGFREQ>")
                StatsFileWrite.WriteLine("       <PRFAIRCATCH>" & Player.PRFairCatch & "</PRFAIRCATCH>")

                If (Asc(Mid(Player.PassFrequency, 1, 1)) <> 0) And (Asc(Mid(Player.PassFrequency, 1, 1)) <> 32) Then
                    ' A filled PASSFREQUENCY is written untrimmed.
                    StatsFileWrite.WriteLine("       <PASSFREQUENCY>" & Player.PassFrequency & "</PASSFREQUENCY>")
                Else
                    StatsFileWrite.WriteLine("       <PASSFREQUENCY> </PASSFREQUENCY>")
                End If

                ' For LeagueCurrentRecord outside 1–5 no STATUS element is written for a filled
                ' slot, while empty slots always get one.
                Select Case LeagueCurrentRecord
                    Case 1
                        ' STATUS holds the raw league status, not the shifted character used in
                        ' PLAYERSTATUS.
                        StatsFileWrite.WriteLine("       <STATUS>" & Player.League1Status & "</STATUS>")
                    Case 2
                        StatsFileWrite.WriteLine("       <STATUS>" & Player.League2Status & "</STATUS>")
                    Case 3
                        StatsFileWrite.WriteLine("       <STATUS>" & Player.League3Status & "</STATUS>")
                    Case 4
                        StatsFileWrite.WriteLine("       <STATUS>" & Player.League4Status & "</STATUS>")
                    Case 5
                        StatsFileWrite.WriteLine("       <STATUS>" & Player.League5Status & "</STATUS>")
                End Select

                ' LONGFREQ takes the general LongFreq field, separate from the return frequencies
                ' above.
                StatsFileWrite.WriteLine("       <LONGFREQ>" & Player.LongFreq & "</LONGFREQ>")
                StatsFileWrite.WriteLine("       <MUDDER>" & Player.Mudder & "</MUDDER>")
                ' PROTEAM is trimmed but not escaped.
                StatsFileWrite.WriteLine("       <PROTEAM>" & Player.NFLTeam.Trim & "</PROTEAM>")
                If (Asc(Mid(Player.Nickname, 1, 1)) <> 0) And (Asc(Mid(Player.Nickname, 1, 1)) <> 32) Then
                    ' Only a filled nickname is escaped. The blank case writes a single space.
                    StatsFileWrite.WriteLine("       <NICKNAME>" & System.Security.SecurityElement.Escape(Player.Nickname.Trim) & "</NICKNAME>")
                Else
                    StatsFileWrite.WriteLine("       <NICKNAME> </NICKNAME>")
                End If

                StatsFileWrite.WriteLine("       <RETLETTER>" & Player.RetLetter & "</RETLETTER>")
                ' RETLONG is written right after RETLETTER, with no blank check.
                StatsFileWrite.WriteLine("       <RETLONG>" & Player.RetLong & "</RETLONG>")

                If (Asc(Mid(Player.RunFrequency, 1, 1)) <> 0) And (Asc(Mid(Player.RunFrequency, 1, 1)) <> 32) Then
                    StatsFileWrite.WriteLine("       <RUNFREQUENCY>" & Player.RunFrequency & "</RUNFREQUENCY>")
                Else
                    StatsFileWrite.WriteLine("       <RUNFREQUENCY> </RUNFREQUENCY>")
                End If

                ' Speed is written as stored.
                StatsFileWrite.WriteLine("       <SPEED>" & Player.Speed & "</SPEED>")
                ' Val keeps only the leading numeric part, so "52 " gives 52 and a non-numeric
                ' field gives 0.
                StatsFileWrite.WriteLine("       <FGLNG>" & Val(Player.FGLong).ToString & "</FGLNG>")
                ' Each filled PLAYER closes after FGLNG, the same last element as in the empty
                ' form.
                StatsFileWrite.WriteLine("     </PLAYER>")
            Else

                ' An empty roster slot still gets a PLAYER element with single-space values, so
                ' the slot numbering stays continuous.
                StatsFileWrite.WriteLine("     <PLAYER NUM='" & Counter1.ToString & "'>")
                ' An empty slot writes a single space in NUMBR rather than 0, unlike PLAYERNUMBER
                ' in TEAMDATA.
                StatsFileWrite.WriteLine("       <NUMBR> </NUMBR>")
                StatsFileWrite.WriteLine("       <FIRST_NAME> </FIRST_NAME>")
                StatsFileWrite.WriteLine("       <LAST_NAME> </LAST_NAME>")
                StatsFileWrite.WriteLine("       <POS1> </POS1>")
                StatsFileWrite.WriteLine("       <POS2> </POS2>")
                StatsFileWrite.WriteLine("       <POS3> </POS3>")
                StatsFileWrite.WriteLine("       <SECONDARYPOSITION> </SECONDARYPOSITION>")
                StatsFileWrite.WriteLine("       <RatX> </RatX>")
                StatsFileWrite.WriteLine("       <RatA> </RatA>")
                StatsFileWrite.WriteLine("       <RatB> </RatB>")
                StatsFileWrite.WriteLine("       <RatC> </RatC>")
                StatsFileWrite.WriteLine("       <RatD> </RatD>")
                StatsFileWrite.WriteLine("       <RatE> </RatE>")
                StatsFileWrite.WriteLine("       <CODENUMBR> </CODENUMBR>")
                StatsFileWrite.WriteLine("       <CARDLINK> </CARDLINK>")
                ' Empty column strings are single spaces, with no "~" separators.
                StatsFileWrite.WriteLine("       <COLUMNA> </COLUMNA>")
                StatsFileWrite.WriteLine("       <COLUMNB> </COLUMNB>")
                StatsFileWrite.WriteLine("       <COLUMNC> </COLUMNC>")
                StatsFileWrite.WriteLine("       <COLUMND> </COLUMND>")
                StatsFileWrite.WriteLine("       <COLUMNE> </COLUMNE>")
                StatsFileWrite.WriteLine("       <COLUMNA2> </COLUMNA2>")
                StatsFileWrite.WriteLine("       <COLUMNB2> </COLUMNB2>")
                StatsFileWrite.WriteLine("       <COLUMNC2> </COLUMNC2>")
                StatsFileWrite.WriteLine("       <COLUMND2> </COLUMND2>")
                StatsFileWrite.WriteLine("       <COLUMNE2> </COLUMNE2>")
                StatsFileWrite.WriteLine("       <ADJECTIVE> </ADJECTIVE>")
                StatsFileWrite.WriteLine("       <AGE> </AGE>")
                StatsFileWrite.WriteLine("       <AUDIBLE> </AUDIBLE>")
                StatsFileWrite.WriteLine("       <DRAFT> </DRAFT>")
                StatsFileWrite.WriteLine("       <FATIGUE> </FATIGUE>")
                StatsFileWrite.WriteLine("       <FUMBLE> </FUMBLE>")
                StatsFileWrite.WriteLine("       <INJURY> </INJURY>")
                StatsFileWrite.WriteLine("       <INTERCEPTION> </INTERCEPTION>")
                StatsFileWrite.WriteLine("       <KCLETTER> </KCLETTER>")
                StatsFileWrite.WriteLine("       <KCRATING> </KCRATING>")
                StatsFileWrite.WriteLine("       <PCLETTER> </PCLETTER>")
                StatsFileWrite.WriteLine("       <PCRATING> </PCRATING>")
                StatsFileWrite.WriteLine("       <KRLETTER> </KRLETTER>")
                StatsFileWrite.WriteLine("       <KRRATING> </KRRATING>")
                StatsFileWrite.WriteLine("       <KRLONG> </KRLONG>")
                StatsFileWrite.WriteLine("       <KRLONGFREQ> </KRLONGFREQ>")
                StatsFileWrite.WriteLine("       <PRLETTER> </PRLETTER>")
                StatsFileWrite.WriteLine("       <PRRATING> </PRRATING>")
                StatsFileWrite.WriteLine("       <PRLONG> </PRLONG>")
                StatsFileWrite.WriteLine("       <PRLONGFREQ> </PRLONGFREQ>")
                StatsFileWrite.WriteLine("       <PRFAIRCATCH> </PRFAIRCATCH>")
                StatsFileWrite.WriteLine("       <PASSFREQUENCY> </PASSFREQUENCY>")
                ' STATUS is always present here, whatever league number is current.
                StatsFileWrite.WriteLine("       <STATUS> </STATUS>")
                StatsFileWrite.WriteLine("       <LONGFREQ> </LONGFREQ>")
                StatsFileWrite.WriteLine("       <MUDDER> </MUDDER>")
                StatsFileWrite.WriteLine("       <PROTEAM> </PROTEAM>")
                StatsFileWrite.WriteLine("       <NICKNAME> </NICKNAME>")
                StatsFileWrite.WriteLine("       <RETLETTER> </RETLETTER>")
                StatsFileWrite.WriteLine("       <RUNFREQUENCY> </RUNFREQUENCY>")
                StatsFileWrite.WriteLine("       <SPEED> </SPEED>")
                StatsFileWrite.WriteLine("       <FGLNG> </FGLNG>")
                ' The empty form lists the same elements in the same order as the filled one.
                StatsFileWrite.WriteLine("     </PLAYER>")
            End If
        Next

        ' PLAYERDATA always ends up with exactly 200 PLAYER children.
        StatsFileWrite.WriteLine("  </PLAYERDATA>")
        ' The root closes last, so an interrupted run leaves a file without this tag.
        StatsFileWrite.WriteLine("</STATSDATA>")
        ' Close flushes buffered text, so the file on disk is incomplete until this line runs.
        StatsFileWrite.Close()



    End Sub


End Class
