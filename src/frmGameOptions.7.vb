' Builds the starting XML save file for one game and writes it to the Games folder beneath
' FilePath. The two teams come either from the next pending entry in the schedule file or from the
' VisitTeam and HomeTeam already chosen, and the file name is derived from that choice. A single
' XmlTextWriter then writes everything in one pass: the header, the options read from the form's
' radio buttons and GameOption, a block of starting game state, one TEAMDATA section per team and
' 200 PLAYER entries. Team and player records are read with FileGet from the open random-access
' files. VisitTeam, HomeTeam, StatsFile, NetFileID and PlayerList keep the values set here after
' the method ends.
Imports System.IO
Imports System.Xml

Partial Public Class frmGameOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the game, names the file and writes it; when no scheduled game is pending it sets
    ''' TypeOfGame to CANCEL and writes nothing. Every record comes through FileGet on TeamNum,
    ''' PlayerNum and SchedNewNum, so those files must already be open.
    ''' </summary>
    Sub CreateStatsFile()
        ' Team number written as TEAMNUMBER for the team being emitted: VisitTeam on the first
        ' pass of the TEAMDATA loop, HomeTeam on the second.
        Dim Player3LNum As Short
        ' Collects one code per roster slot for PLAYERSTATUS; it starts empty so the concatenation
        ' in the roster loop begins from nothing.
        Dim PlayStatus As String = ""
        ' oPacket and oPacket2 hold the home team's initials and full name; VPacket and VPacket2
        ' hold the same for the visitor.
        Dim oPacket As String
        Dim oPacket2 As String
        ' Suffix added to a scheduled file name whenever a file with the current name already
        ' loads; it grows by one "A" per collision.
        Dim NewPacket As String
        Dim VPacket As String
        Dim VPacket2 As String
        ' Status of the current player under the active league, translated before it is added to
        ' PlayStatus.
        Dim PlayStatus1 As String
        Dim X As Short
        Dim Y As Short
        Dim myl As Short

        ' Used only to test whether a candidate scheduled file name already holds loadable XML.
        Dim xmlDoc As New Xml.XmlDocument()
        ' With no resolver, Load does not fetch external DTDs or entities referenced by an
        ' existing file during that test.
        xmlDoc.XmlResolver = Nothing

        NewPacket = ""
        VPacket = ""
        oPacket = ""
        VPacket2 = ""
        oPacket2 = ""

        ' Both scheduled modes take their teams from the schedule file and differ only in the
        ' extension, .XGS or .XGM.
        If TypeOfGame = "SCHEDULE" Or TypeOfGame = "SCHED5NEW" Then

            StatsFile = ""

            ' Scheduled games start with cleared carry and in-game counters for all 100 slots per
            ' side, so VISITSETTINGS and HOMESETTINGS below are written as zeros.
            For X = 1 To 100
                HomeCarries(X) = 0
                HInTheGame(X) = 0
                VisitCarries(X) = 0
                VInTheGame(X) = 0
            Next X
            ' All 200 PlayerStatus entries are blanked as well; this method does not read them
            ' afterward.
            For X = 1 To 200
                PlayerStatus(X) = ""
            Next X
            ' Scans schedule records 1 through 425 in order, reading each into SchedNew; the first
            ' record still within the play-through date that has a pending slot supplies the game.
            For X = 1 To 425
                FileGet(SchedNewNum, SchedNew, X)
                ' Records dated after PlayThrough are skipped entirely, even if they still have
                ' pending slots.
                If SchedNew.ThisDate <= SchedNew.PlayThrough Then
                    For myl = 1 To 50
                        ' A PlayIt value of 1 marks a slot not yet played; each record holds up to
                        ' 50 slots.
                        If SchedNew.PlayIt(myl) = 1 Then
                            ' Repeats until a candidate name fails to load. Example: visitor
                            ' initials AA, home BB and game code 7 give Games\AABB7.XGS; if that
                            ' file parses, NewPacket becomes "A" and the next try is AABB7A.XGS,
                            ' then AABB7AA.XGS. A file that already loads as XML is therefore not
                            ' overwritten.
                            Do
                                VisitTeam = SchedNew.Visitor(myl)

                                If VisitTeam <> 0 Then
                                    FileGet(TeamNum, Team, VisitTeam)
                                End If
                                ' Team is one shared buffer, so the visitor's initials and name
                                ' are copied out before the home record is read into it.
                                VPacket = Team.TeamInitials.Trim
                                VPacket2 = Team.TeamName.Trim

                                ' HomeTeam and VisitTeam are form fields, so the values chosen
                                ' here also drive the roster and TEAMDATA loops further down.
                                HomeTeam = SchedNew.Home(myl)
                                If HomeTeam <> 0 Then
                                    FileGet(TeamNum, Team, HomeTeam)
                                End If
                                oPacket = Team.TeamInitials.Trim
                                oPacket2 = Team.TeamName.Trim
                                If TypeOfGame = "SCHEDULE" Then
                                    StatsFile = FilePath & "Games\" & VPacket & oPacket & SchedNew.GameCode(myl).ToString & NewPacket & ".XGS"
                                Else
                                    StatsFile = FilePath & "Games\" & VPacket & oPacket & SchedNew.GameCode(myl).ToString & NewPacket & ".XGM"
                                End If

                                ' Any load failure, whether the file is missing or not valid XML,
                                ' ends the search and keeps the current StatsFile.
                                Try
                                    xmlDoc.Load(StatsFile)
                                    NewPacket = NewPacket & "A"
                                Catch ex As Exception
                                    Exit Do 'just use the name of the original DIDNT GET MESSED WITH YET file
                                End Try
                            Loop
                            ' The month is taken from the schedule date: January gives 1 and
                            ' December gives 12, matching the MONTH Select below.
                            GameOption.Month = SchedNew.ThisDate.Month

                            ' The slot is cleared and the record written back before the file is
                            ' created, so a later scan of the schedule passes over this game.
                            SchedNew.PlayIt(myl) = 0
                            FilePut(SchedNewNum, SchedNew, X)
                            ' Only the first eligible slot of the first eligible record is used.
                            ' If no slot qualifies, StatsFile stays empty and no game is made.
                            GoTo GetItDone
                        End If
                    Next myl
                End If
            Next X
        Else
            ' Unscheduled games use the VisitTeam and HomeTeam already set; the name is visitor
            ' initials and number, home initials and number, league record, then the current time.
            StatsFile = ""
            FileGet(TeamNum, Team, VisitTeam)

            VPacket = Team.TeamInitials.Trim
            VPacket2 = Team.TeamName.Trim

            ' Example: visitor AA as team 3, home BB as team 7 and league record 2 give
            ' "AA3-BB7-2-", followed by the time digits.
            StatsFile = Team.TeamInitials.Trim & VisitTeam.ToString & "-"
            ' Reading the home record replaces the visitor's data in Team, which is why VPacket
            ' and VPacket2 were filled first.
            FileGet(TeamNum, Team, HomeTeam)

            oPacket = Team.TeamInitials.Trim
            oPacket2 = Team.TeamName.Trim

            StatsFile = StatsFile & Team.TeamInitials.Trim & HomeTeam.ToString & "-"
            StatsFile = StatsFile & LeagueCurrentRecord.ToString & "-"

            ' Month, day, year, hour, minute and second are joined without padding or separators,
            ' so month 1 followed by day 5 appears as "15".
            StatsFile = StatsFile & Now.Month.ToString.Trim & Now.Day.ToString.Trim & Now.Year.ToString.Trim & Now.Hour.ToString.Trim & Now.Minute.ToString.Trim & Now.Second.ToString.Trim

            ' NetFileID keeps the bare name, without folder or suffix, and is later stored as
            ' NETFILEID.
            NetFileID = StatsFile

            ' The suffix is appended directly, giving Games\AA3-BB7-2-…STATS.XGM for the example
            ' above.
            StatsFile = FilePath & "Games\" & StatsFile.Trim & "STATS.XGM"

        End If
' Both branches arrive here; the schedule branch jumps here as soon as it has chosen a game.
GetItDone:
        ' CANCEL in TypeOfGame, together with the message box, is the only sign of this outcome,
        ' and the method returns before any file is created.
        If StatsFile = "" Then
            MsgBox("All games scheduled have been played.")
            TypeOfGame = "CANCEL"
            Exit Sub
        End If

        If OpenFileDialog1.CheckPathExists.Equals(FilePath & "Games\") Then
        Else
            ' CreateSubdirectory makes the Games folder under FilePath so the writer can create
            ' its file there; if the folder already exists it is simply returned.
            Dim DInfo As DirectoryInfo
            DInfo = New DirectoryInfo(FilePath)
            DInfo.CreateSubdirectory("Games")
        End If

        ' The writer creates StatsFile, replacing any file of that name, and all output goes
        ' through it in document order; each WriteStartElement below must be closed in reverse
        ' order.
        Dim xmlTW As New XmlTextWriter(StatsFile, System.Text.Encoding.UTF8)
        ' Passing True writes standalone="yes" in the XML declaration.
        xmlTW.WriteStartDocument(True)
        xmlTW.Formatting = Xml.Formatting.Indented
        xmlTW.Indentation = 2
        ' STATSDATA is the root element and stays open until the final WriteEndElement.
        xmlTW.WriteStartElement("STATSDATA")
        ' FILEID holds the full path including the Games folder and extension, while NETFILEID
        ' holds the bare name, which is set only in the unscheduled branch.
        CreateNode("FILEID", StatsFile, xmlTW)
        CreateNode("NETFILEID", NetFileID, xmlTW)
        CreateNode("FILEPATH", FilePath, xmlTW)
        ' VERSION records the product version of the program that created the file.
        CreateNode("VERSION", Application.ProductVersion.ToString, xmlTW)

        CreateNode("TYPEOFGAME", TypeOfGame, xmlTW)
        CreateNode("PLAYERFILE", PlayerFile, xmlTW)
        CreateNode("LEAGUENUMBER", LeagueCurrentRecord.ToString, xmlTW)
        CreateNode("LEAGUENAME", League.LeagueName.Trim, xmlTW)
        CreateNode("VISITTEAMS", VPacket2, xmlTW)
        ' VISITTEAM and HOMETEAM are record numbers, while VISITTEAMS and HOMETEAMS hold the full
        ' names.
        CreateNode("VISITTEAM", VisitTeam, xmlTW)
        CreateNode("VISITINITIALS", VPacket, xmlTW)
        CreateNode("HOMETEAMS", oPacket2, xmlTW)
        CreateNode("HOMETEAM", HomeTeam, xmlTW)
        CreateNode("HOMEINITIALS", oPacket, xmlTW)
        ' DATESTARTED uses Now.ToString, so its format follows the current culture.
        CreateNode("DATESTARTED", Now.ToString, xmlTW)

        ' Each option is written as text taken from whichever radio button is checked; the final
        ' Else of each group gives the value used when none of the earlier buttons is checked.
        xmlTW.WriteStartElement("GAMEOPTIONS") 'keep all the variables for the options in here

        ' Kickoff yard line is 30, 35, or 40 for any other state of the group.
        If rdoKO30.Checked = True Then
            CreateNode("KICKOFFYL", "30", xmlTW)
        ElseIf rdoKO35.Checked = True Then
            CreateNode("KICKOFFYL", "35", xmlTW)
        Else
            CreateNode("KICKOFFYL", "40", xmlTW)
        End If

        ' Two-point option is YES, YES15 for rdo2PtYesFrom2, otherwise NO.
        If rdo2PtYes.Checked = True Then
            CreateNode("TWOPOINT", "YES", xmlTW)
        ElseIf rdo2PtYesFrom2.Checked = True Then
            CreateNode("TWOPOINT", "YES15", xmlTW)
        Else
            CreateNode("TWOPOINT", "NO", xmlTW)
        End If
        ' Coach file names are stored exactly as the form holds them.
        CreateNode("VCOACH", VCoachFile, xmlTW)
        CreateNode("HCOACH", HCoachFile, xmlTW)

        ' GameOption codes 1 and 2 map to OFF and DEF, and any other value to NORMAL; the same
        ' text is also kept in VCoachResponsibility, and the home side below does likewise with
        ' HCoachResponsibility.
        If GameOption.VCoachResponsibility = 1 Then
            CreateNode("VCOACHRESP", "OFF", xmlTW)
            VCoachResponsibility = "OFF"
        ElseIf GameOption.VCoachResponsibility = 2 Then
            CreateNode("VCOACHRESP", "DEF", xmlTW)
            VCoachResponsibility = "DEF"
        Else
            CreateNode("VCOACHRESP", "NORMAL", xmlTW)
            VCoachResponsibility = "NORMAL"
        End If

        If GameOption.HCoachResponsibility = 1 Then
            CreateNode("HCOACHRESP", "OFF", xmlTW)
            HCoachResponsibility = "OFF"
        ElseIf GameOption.HCoachResponsibility = 2 Then
            CreateNode("HCOACHRESP", "DEF", xmlTW)
            HCoachResponsibility = "DEF"
        Else
            CreateNode("HCOACHRESP", "NORMAL", xmlTW)
            HCoachResponsibility = "NORMAL"
        End If

        ' After a field goal the value is 20, LOS, or otherwise KICK.
        If rdoFG20.Checked = True Then
            CreateNode("AFTERFG", "20", xmlTW)
        ElseIf rdoFGLOS.Checked = True Then
            CreateNode("AFTERFG", "LOS", xmlTW)
        Else
            CreateNode("AFTERFG", "KICK", xmlTW)
        End If

        CreateNode("RUNINDEX", GameOption.RunIndex.ToString, xmlTW)
        CreateNode("FGINDEX", GameOption.FGIndex.ToString, xmlTW)

        ' Goal posts are BACKLINE only when rdoGoalPostsBack is checked and GOALLINE otherwise.
        If rdoGoalPostsBack.Checked = True Then
            CreateNode("GOALPOSTS", "BACKLINE", xmlTW)
        Else
            CreateNode("GOALPOSTS", "GOALLINE", xmlTW)
        End If

        ' Overtime buttons are tested in the order ONE, NONE, CONTINUOUS, 2013; 2013CONTINUOUS is
        ' written when none of those four is checked.
        If rdoOTOne.Checked = True Then
            CreateNode("OTRULES", "ONE", xmlTW)
        ElseIf rdoOTNone.Checked = True Then
            CreateNode("OTRULES", "NONE", xmlTW)
        ElseIf (rdoOTContinuous.Checked = True) Then
            CreateNode("OTRULES", "CONTINUOUS", xmlTW)
        ElseIf (rdoOT2013.Checked = True) Then
            CreateNode("OTRULES", "2013", xmlTW)
        Else
            CreateNode("OTRULES", "2013CONTINUOUS", xmlTW)
        End If

        ' Any month outside 1 to 12, including 0, falls back to SEPTEMBER. In the unscheduled
        ' branch GameOption.Month is not set by this method, so its earlier value is used.
        Select Case GameOption.Month
            Case 1
                CreateNode("MONTH", "JANUARY", xmlTW)
            Case 2
                CreateNode("MONTH", "FEBRUARY", xmlTW)
            Case 3
                CreateNode("MONTH", "MARCH", xmlTW)
            Case 4
                CreateNode("MONTH", "APRIL", xmlTW)
            Case 5
                CreateNode("MONTH", "MAY", xmlTW)
            Case 6
                CreateNode("MONTH", "JUNE", xmlTW)
            Case 7
                CreateNode("MONTH", "JULY", xmlTW)
            Case 8
                CreateNode("MONTH", "AUGUST", xmlTW)
            Case 9
                CreateNode("MONTH", "SEPTEMBER", xmlTW)
            Case 10
                CreateNode("MONTH", "OCTOBER", xmlTW)
            Case 11
                CreateNode("MONTH", "NOVEMBER", xmlTW)
            Case 12
                CreateNode("MONTH", "DECEMBER", xmlTW)
            Case Else
                CreateNode("MONTH", "SEPTEMBER", xmlTW)
        End Select

        ' TimeQuarter is multiplied by 60 before storing, so 15 becomes 900.
        CreateNode("TIMEQUARTER", (GameOption.TimeQuarter * 60).ToString, xmlTW)
        If rdoStop1stYes.Checked = True Then
            CreateNode("STOP1ST", "Y", xmlTW)
        Else
            CreateNode("STOP1ST", "N", xmlTW)
        End If

        ' STOPCLOCKOB holds four Q entries, one for each of StopClockOB(1) to StopClockOB(4), each
        ' multiplied by 60 like TIMEQUARTER; a value of 2 gives 120.
        xmlTW.WriteStartElement("STOPCLOCKOB")

        CreateNode("Q", (GameOption.StopClockOB(1) * 60).ToString, xmlTW)
        CreateNode("Q", (GameOption.StopClockOB(2) * 60).ToString, xmlTW)
        CreateNode("Q", (GameOption.StopClockOB(3) * 60).ToString, xmlTW)
        CreateNode("Q", (GameOption.StopClockOB(4) * 60).ToString, xmlTW)
        xmlTW.WriteEndElement()

        If rdo2MinYes.Checked = True Then
            CreateNode("TWOMIN", "Y", xmlTW)
        Else
            CreateNode("TWOMIN", "N", xmlTW)
        End If

        If rdoPBPMinimal.Checked = True Then
            CreateNode("PBP", "MINIMAL", xmlTW)
        Else
            CreateNode("PBP", "NORMAL", xmlTW)
        End If

        If rdoFatigueOn.Checked = True Then
            CreateNode("FATIGUE", "ON", xmlTW)
        Else
            CreateNode("FATIGUE", "OFF", xmlTW)
        End If
        If rdoWeatherOn.Checked = True Then
            CreateNode("WEATHER", "ON", xmlTW)
        Else
            CreateNode("WEATHER", "OFF", xmlTW)
        End If

        If rdoDeferAllow.Checked = True Then
            CreateNode("DEFER", "ON", xmlTW)
        Else
            CreateNode("DEFER", "OFF", xmlTW)
        End If
        ' Each play-clock button is tested separately, so PLAYCLOCK is written once per checked
        ' button and left out when none of 25 through 50 is checked.
        If rdoPlayClock25.Checked = True Then
            CreateNode("PLAYCLOCK", "25", xmlTW)
        End If
        If rdoPlayClock30.Checked = True Then
            CreateNode("PLAYCLOCK", "30", xmlTW)
        End If
        If rdoPlayClock35.Checked = True Then
            CreateNode("PLAYCLOCK", "35", xmlTW)
        End If
        If rdoPlayClock40.Checked = True Then
            CreateNode("PLAYCLOCK", "40", xmlTW)
        End If
        If rdoPlayClock45.Checked = True Then
            CreateNode("PLAYCLOCK", "45", xmlTW)
        End If
        If rdoPlayClock50.Checked = True Then
            CreateNode("PLAYCLOCK", "50", xmlTW)
        End If

        ' Penalty values are copied from GameOption as they stand, with no conversion.
        xmlTW.WriteStartElement("PENALTY")
        CreateNode("OHOLDING", GameOption.OHolding, xmlTW)
        CreateNode("OHOLDINGLOD", GameOption.OHoldingLOD, xmlTW)
        CreateNode("OFALSESTART", GameOption.OFalseStart, xmlTW)
        CreateNode("OFALSESTARTLOD", GameOption.OFalseStartLOD, xmlTW)
        CreateNode("OPASSINTERFERENCE", GameOption.OPassInterference, xmlTW)
        CreateNode("OPASSINTERFERENCELOD", GameOption.OPassInterferenceLOD, xmlTW)
        CreateNode("ODELAY", GameOption.ODelay, xmlTW)
        CreateNode("ODELAYLOD", GameOption.ODelayLOD, xmlTW)
        CreateNode("OGROUNDING", GameOption.OGrounding, xmlTW)
        CreateNode("OGROUNDINGLOD", GameOption.OGroundingLOD, xmlTW)
        CreateNode("OPERSONALFOUL", GameOption.OPersonalFoul, xmlTW)
        CreateNode("OPERSONALFOULLOD", GameOption.OPersonalFoulLOD, xmlTW)
        CreateNode("DHOLDING", GameOption.DHolding, xmlTW)
        CreateNode("DHOLDING1ST", GameOption.DHolding1ST, xmlTW)
        CreateNode("DOFFSIDES", GameOption.DOffsides, xmlTW)
        CreateNode("DOFFSIDES1ST", GameOption.DOffsides1ST, xmlTW)
        CreateNode("DPASSINTERFERENCE", GameOption.DPassInerference, xmlTW)
        CreateNode("DPASSINTERFERENCE1ST", GameOption.DPassInterference1ST, xmlTW)
        CreateNode("DTOOMANYMEN", GameOption.DTooManyMen, xmlTW)
        CreateNode("DTOOMANYMEN1ST", GameOption.DTooManyMen1ST, xmlTW)
        CreateNode("DFACEMASKMINOR", GameOption.DFaceMaskMinor, xmlTW)
        CreateNode("DFACEMASKMINOR1ST", GameOption.DFaceMaskMinor1ST, xmlTW)
        CreateNode("DFACEMASKMAJOR", GameOption.DFaceMaskMajor, xmlTW)
        CreateNode("DFACEMASKMAJOR1ST", GameOption.DFaceMaskMajor1ST, xmlTW)
        CreateNode("DPERSONALFOUL", GameOption.DPersonalFoul, xmlTW)
        CreateNode("DPERSONALFOUL1ST", GameOption.DPersonalFoul1ST, xmlTW)
        CreateNode("KKOB", GameOption.KickOB, xmlTW) 'True kick OB on KO
        CreateNode("KKOBREKICK", GameOption.KickOBRekick, xmlTW) ' True re-kick on OB KO
        xmlTW.WriteEndElement() 'penalty section with all options inside
        xmlTW.WriteEndElement() 'game options


        xmlTW.WriteStartElement("SETTINGSDATA") 'data that the program might use at the beginning of the game


        ' Most entries here start blank; the only preset values are PENALTYENFORCEDKO, TOUCHDOWN,
        ' TIMEUSED and TIMEUSEDHUDDLE at 0, QUARTER at 1 and three timeouts per side.
        CreateNode("FILEID", "", xmlTW)
        xmlTW.WriteStartElement("WEATHER") 'weather string for 5 quarters.  Not used in live weather games
        CreateNode("W", "", xmlTW)
        CreateNode("W", "", xmlTW)
        CreateNode("W", "", xmlTW)
        CreateNode("W", "", xmlTW)
        CreateNode("W", "", xmlTW)
        xmlTW.WriteEndElement()
        ' The four OT2013 entries share one name, so a reader must take them by position; the same
        ' holds for the five W entries above and the two THEGUYWHOWONMATCH entries below.
        CreateNode("OT2013", "", xmlTW)
        CreateNode("OT2013", "", xmlTW)
        CreateNode("OT2013", "", xmlTW)
        CreateNode("OT2013", "", xmlTW)
        CreateNode("RECEIVEDFIRSTKO", "", xmlTW)
        CreateNode("DEFERRED", "", xmlTW)
        CreateNode("RECEIVEDFIRSTCHOICE", "", xmlTW)
        CreateNode("SAFETYKO", "", xmlTW)
        CreateNode("PENALTYENFORCEDKO", "0", xmlTW)
        CreateNode("HOMETEAMWIND", "", xmlTW)
        CreateNode("DOWN", "", xmlTW)
        CreateNode("OLDDOWN", "", xmlTW)
        CreateNode("TOGO", "", xmlTW)
        CreateNode("OLDTOGO", "", xmlTW)
        CreateNode("TOUCHDOWN", "0", xmlTW)
        CreateNode("YARDLINE", "", xmlTW)
        CreateNode("YARDAGEGAINED", "", xmlTW)
        CreateNode("OLDYARDLINE", "", xmlTW)

        ' Both clock entries start at the full quarter length, TimeQuarter times 60.
        CreateNode("TIMEREMAINING", (GameOption.TimeQuarter * 60).ToString, xmlTW)
        CreateNode("PREVIOUSTIMEREMAINING", (GameOption.TimeQuarter * 60).ToString, xmlTW)
        CreateNode("TIMEUSED", "0", xmlTW)
        CreateNode("TIMEUSEDHUDDLE", "0", xmlTW)
        CreateNode("QUARTER", "1", xmlTW) '1 to 5
        CreateNode("PLAYERCURRENTRECORD", "", xmlTW)
        CreateNode("VQ1SCORE", "", xmlTW)
        CreateNode("VQ2SCORE", "", xmlTW)
        CreateNode("VQ3SCORE", "", xmlTW)
        CreateNode("VQ4SCORE", "", xmlTW)
        CreateNode("VQ5SCORE", "", xmlTW)
        CreateNode("VTIMEOUTS", "3", xmlTW)
        CreateNode("HQ1SCORE", "", xmlTW)
        CreateNode("HQ2SCORE", "", xmlTW)
        CreateNode("HQ3SCORE", "", xmlTW)
        CreateNode("HQ4SCORE", "", xmlTW)
        CreateNode("HQ5SCORE", "", xmlTW)
        CreateNode("HTIMEOUTS", "3", xmlTW)
        CreateNode("PENLTYON", "", xmlTW)
        CreateNode("PENLTYYARDS", "", xmlTW)
        CreateNode("PENALTYSTRING", "", xmlTW)
        CreateNode("YARDSWOPENALTY", "", xmlTW)
        CreateNode("OLDYARDAGEGAINED", "", xmlTW)
        CreateNode("DOWNINFLUENCE", "", xmlTW)
        CreateNode("WINDFACTOR", "", xmlTW)

        ' Eleven groups, index 0 through 10; only OFFENSENUMBER carries data, from
        ' OffenseNumber(0) to OffenseNumber(10).
        xmlTW.WriteStartElement("OFFENSEDATA")
        For X = 0 To 10
            CreateNode("OFFENSENUMBER", OffenseNumber(X).ToString, xmlTW)
            CreateNode("OZONE", "", xmlTW)
            CreateNode("OFFENSENAME", "", xmlTW)

        Next X
        xmlTW.WriteEndElement()

        ' Eleven blank groups with the same layout as the offense groups plus a DEFENSESPECIAL
        ' entry.
        xmlTW.WriteStartElement("DEFENSEDATA")
        For X = 0 To 10
            CreateNode("DEFENSENUMBER", "", xmlTW)
            CreateNode("DZONE", "", xmlTW)
            CreateNode("DEFENSENAME", "", xmlTW)
            CreateNode("DEFENSESPECIAL", "", xmlTW)
        Next X

        xmlTW.WriteEndElement()
        ' These four starting values are fixed and do not depend on either team.
        CreateNode("OFORMATION", "14", xmlTW)
        CreateNode("OPACKAGE", "11", xmlTW)
        CreateNode("DPACKAGE", "13", xmlTW)
        CreateNode("DFORMATION", "12", xmlTW)
        CreateNode("DEFENSEREADY", "", xmlTW)
        CreateNode("WINNINGCOLUMN", "", xmlTW)
        'load the players here when the game starts

        For Y = 1 To 2

            ' The first pass reads the visitor and the second the home team, so visitor slots come
            ' first in PlayStatus.
            If Y = 1 Then
                FileGet(TeamNum, Team, VisitTeam)
            Else
                FileGet(TeamNum, Team, HomeTeam)
            End If
            ' Every one of the 100 roster slots adds to the string: an empty slot adds "-" and a
            ' filled one adds its translated status. With one-character statuses the result is 200
            ' characters long, visitor slot 5 at position 5 and home slot 5 at position 105.
            For X = 1 To 100
                If Team.Players(X) <> 0 Then



                    FileGet(PlayerNum, Player, Team.Players(X))

                    ' Only league records 1 to 5 have a status field; the status used is the one
                    ' for the league being played.
                    Select Case LeagueCurrentRecord
                        Case 1
                            PlayStatus1 = Player.League1Status
                        Case 2
                            PlayStatus1 = Player.League2Status
                        Case 3
                            PlayStatus1 = Player.League3Status
                        Case 4
                            PlayStatus1 = Player.League4Status
                        Case 5
                            PlayStatus1 = Player.League5Status
                    End Select
                    ' Status codes shift down: "1" becomes "G", "2" to "5" become "1" to "4", and
                    ' any other value passes through unchanged. Example: slots holding a "3"
                    ' player, nobody, and a "1" player yield "2-G".
                    Select Case PlayStatus1
                        Case "1"
                            PlayStatus1 = "G"
                        Case "2"
                            PlayStatus1 = "1"
                        Case "3"
                            PlayStatus1 = "2"
                        Case "4"
                            PlayStatus1 = "3"
                        Case "5"
                            PlayStatus1 = "4"
                    End Select
                    PlayStatus = PlayStatus & PlayStatus1
                Else
                    PlayStatus = PlayStatus & "-"
                End If

            Next X

        Next

        ' Written once, after both rosters have been scanned.
        CreateNode("PLAYERSTATUS", PlayStatus, xmlTW)

        ' 100 pairs per side from VInTheGame with VisitCarries and HInTheGame with HomeCarries, in
        ' slot order 1 to 100.
        xmlTW.WriteStartElement("VISITSETTINGS")
        For X = 1 To 100
            CreateNode("VINTHEGAME", VInTheGame(X).ToString, xmlTW)
            CreateNode("VISITCARRIES", VisitCarries(X).ToString, xmlTW)
        Next X
        xmlTW.WriteEndElement()
        xmlTW.WriteStartElement("HOMESETTINGS")
        For X = 1 To 100
            CreateNode("HINTHEGAME", HInTheGame(X).ToString, xmlTW)
            CreateNode("HOMECARRIES", HomeCarries(X).ToString, xmlTW)
        Next X
        xmlTW.WriteEndElement()
        ' OFFENSIVETEAM, HOSTIS and REMOTEIS are copied from form fields as they stand; the rest
        ' of this block starts blank except CBS at 101.
        CreateNode("OFFENSIVETEAM", OffensiveTeam, xmlTW)
        CreateNode("CBS", "101", xmlTW)
        CreateNode("PLAYCURRENTRECORD", "", xmlTW)
        CreateNode("PLAYBYPLAY", "", xmlTW)
        CreateNode("PLAYTYPE", "", xmlTW)
        CreateNode("CHAT", "", xmlTW)
        CreateNode("VDEFCOVER", "", xmlTW)
        CreateNode("HDEFCOVER", "", xmlTW)
        CreateNode("HOSTIS", HostIs, xmlTW) 'network data for the teams
        CreateNode("REMOTEIS", RemoteIs, xmlTW) 'network data for the teams
        CreateNode("OFFENSESPEEDSETTING", "", xmlTW)
        CreateNode("OFFPLAYER", "", xmlTW)
        CreateNode("DEFPLAYER", "", xmlTW)
        CreateNode("CARRIER", "", xmlTW)
        CreateNode("THEGUYWHOWONMATCH", "", xmlTW)
        CreateNode("THEGUYWHOWONMATCH", "", xmlTW)
        CreateNode("RESULTNUMBER", "", xmlTW)
        CreateNode("PENALTYNUMBER", "", xmlTW)
        CreateNode("RUNRESULT", "", xmlTW)
        CreateNode("PASSRESULT", "", xmlTW)
        CreateNode("PTRETURNRESULT", "", xmlTW)
        CreateNode("KORETURNRESULT", "", xmlTW)
        CreateNode("MATCHUPTRACKER", "", xmlTW)
        xmlTW.WriteEndElement() 'settingsdata

        ' X is 1 for the visitor and 2 for the home team; it picks the record read, the TEAMNUMBER
        ' and the half of PlayerList filled, and is passed to PlatoonMan.
        For X = 1 To 2

            If X = 1 Then
                FileGet(TeamNum, Team, VisitTeam)
            Else
                FileGet(TeamNum, Team, HomeTeam)
            End If
            If X = 1 Then
                Player3LNum = VisitTeam
            End If
            If X = 2 Then
                Player3LNum = HomeTeam
            End If
            ' TextBox3 serves as the go-between for the colours: FromWin32 reads the stored
            ' 0x00BBGGRR value and ToHtml turns the colour into text. Example: 255 is pure red and
            ' is written as "#FF0000". The box is left showing the home team's colours.
            TextBox3.BackColor = ColorTranslator.FromWin32(Team.NewKolor)
            TextBox3.ForeColor = ColorTranslator.FromWin32(Team.NewKolor2)

            xmlTW.WriteStartElement("TEAMDATA")

            CreateNode("TEAMNAME", Team.TeamName.Trim, xmlTW)
            CreateNode("TEAMINITIALS", Team.TeamInitials.Trim, xmlTW)
            CreateNode("HELMET", Team.Helmet.Trim, xmlTW)
            CreateNode("TEAMNUMBER", Player3LNum.ToString, xmlTW)

            CreateNode("KOLOR", ColorTranslator.ToHtml(TextBox3.BackColor), xmlTW)
            CreateNode("KOLOR2", ColorTranslator.ToHtml(TextBox3.ForeColor), xmlTW)
            ' Weather and field values are written as stored in the team record.
            CreateNode("HOT", Team.Hot.ToString, xmlTW)
            CreateNode("COLD", Team.Cold.ToString, xmlTW)
            CreateNode("PRECIPITATION", Team.Precipitation.ToString, xmlTW)
            CreateNode("WIND", Team.Wind.ToString, xmlTW)
            CreateNode("TURF", Team.Turf.ToString, xmlTW)

            CreateNode("STADIUM", Trim2(Team.Stadium), xmlTW)
            ' InitialOffense 0 becomes 1 and InitialDefense 0 becomes 6, the NUM values of the
            ' first offensive (Pro Set) and first defensive (3-4) PLATOONS below; InitialDefense 1
            ' gives 7, the 4-3.
            CreateNode("INITIALOFFENSE", (Team.InitialOffense + 1).ToString, xmlTW)
            CreateNode("INITIALDEFENSE", (Team.InitialDefense + 6).ToString, xmlTW)


            ' All 100 slots are written, zeros included, so slot positions stay fixed. PlayerList
            ' receives the same numbers at (X-1)*100+Y: visitor slots go to 1-100 and home slots
            ' to 101-200, so home slot 5 lands at 105.
            xmlTW.WriteStartElement("PLAYERS")
            For Y = 1 To 100

                CreateNode("PLAYERNUMBER", Team.Players(Y).ToString, xmlTW)
                PlayerList((X - 1) * 100 + Y) = Team.Players(Y)
            Next
            xmlTW.WriteEndElement() 'players

            ' Eighteen PLATOONS groups follow, NUM 1 to 18, each with 11 PLATOON entries taken
            ' from a team array indexed 0 to 10. NUM and ID must be written right after
            ' WriteStartElement, because the writer rejects an attribute once child content has
            ' started.
            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "1", xmlTW)
            CreateAttribute("ID", "Pro Set", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.OPackage1(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "2", xmlTW)
            CreateAttribute("ID", "Short", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.OPackage2(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "3", xmlTW)
            CreateAttribute("ID", "Long", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.OPackage3(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "4", xmlTW)
            CreateAttribute("ID", "Spread", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.OPackage4(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "5", xmlTW)
            CreateAttribute("ID", "Ace", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.OPackage5(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "6", xmlTW)
            CreateAttribute("ID", "3-4", xmlTW)
            For Y = 0 To 10
                ' NUM 6 to 10 hold the defensive packages, following the offensive ones at 1 to 5.
                CreateNode("PLATOON", PlatoonMan(Team.DPackage1(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "7", xmlTW)
            CreateAttribute("ID", "4-3", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.DPackage2(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "8", xmlTW)
            CreateAttribute("ID", "5-2", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.DPackage3(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "9", xmlTW)
            CreateAttribute("ID", "Nickel", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.DPackage4(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "10", xmlTW)
            CreateAttribute("ID", "Dime", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.DPackage5(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            ' NUM 11 to 15 cover kick and punt returns, kick and punt coverage and field goals; 16
            ' to 18 hold the offensive, defensive and special substitutes.
            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "11", xmlTW)
            CreateAttribute("ID", "KO Return", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.KORetPackage(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "12", xmlTW)
            CreateAttribute("ID", "PT Return", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.PTRetPackage(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "13", xmlTW)
            CreateAttribute("ID", "KO Cover", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.KOPackage(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "14", xmlTW)
            CreateAttribute("ID", "PT Cover", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.PTPackage(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "15", xmlTW)
            CreateAttribute("ID", "FG", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.FieldGoal(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "16", xmlTW)
            CreateAttribute("ID", "Off Subs", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.OBackups(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "17", xmlTW)
            CreateAttribute("ID", "Def Subs", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.DBackups(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("PLATOONS")
            CreateAttribute("NUM", "18", xmlTW)
            CreateAttribute("ID", "Spec Subs", xmlTW)
            For Y = 0 To 10
                CreateNode("PLATOON", PlatoonMan(Team.SBackups(Y), X).ToString, xmlTW)
            Next
            xmlTW.WriteEndElement()


            ' Closing TEAMDATA here lets the second pass open a separate one for the home team.
            xmlTW.WriteEndElement() 'teams

        Next X

        ' Exactly 200 PLAYER entries are written, one per PlayerList index, with NUM equal to that
        ' index, so NUM 1-100 are visitor slots and 101-200 home slots.
        xmlTW.WriteStartElement("PLAYERDATA")
        For X = 1 To 200
            ' An empty slot still produces a PLAYER with every child present but blank, so all
            ' entries share one layout.
            If PlayerList(X) <> 0 Then
                FileGet(PlayerNum, Player, PlayerList(X))

                xmlTW.WriteStartElement("PLAYER")
                CreateAttribute("NUM", X.ToString, xmlTW)
                CreateNode("NUMBR", PlayerList(X).ToString, xmlTW)
                CreateNode("FIRST_NAME", Player.FirstName.Trim, xmlTW)
                CreateNode("LAST_NAME", Player.LastName.Trim, xmlTW)
                ' A position is written only when its first character is neither a space nor
                ' character 0; a field padded with character 0 would survive Trim and appear as
                ' non-empty text.
                If Asc(Mid(Player.Position1, 1, 1)) <> 32 And Asc(Mid(Player.Position1, 1, 1)) <> 0 Then
                    CreateNode("POS1", Player.Position1.Trim, xmlTW)
                Else
                    CreateNode("POS1", "", xmlTW)
                End If
                If Asc(Mid(Player.Position2, 1, 1)) <> 32 And Asc(Mid(Player.Position2, 1, 1)) <> 0 Then
                    CreateNode("POS2", Player.Position2.Trim, xmlTW)
                Else
                    CreateNode("POS2", "", xmlTW)
                End If
                If Asc(Mid(Player.Position3, 1, 1)) <> 32 And Asc(Mid(Player.Position3, 1, 1)) <> 0 Then
                    CreateNode("POS3", Player.Position3.Trim, xmlTW)
                Else
                    CreateNode("POS3", "", xmlTW)
                End If
                CreateNode("SECONDARYPOSITION", Player.SecondaryPosition.Trim, xmlTW)
                ' RatX to RatE carry only element 0 of each rating array; the full sets follow in
                ' the COLUMN entries.
                CreateNode("RatX", Player.RatingX(0).ToString, xmlTW)
                CreateNode("RatA", Player.RatingA(0).ToString, xmlTW)
                CreateNode("RatB", Player.RatingB(0).ToString, xmlTW)

                CreateNode("RatC", Player.RatingC(0).ToString, xmlTW)

                CreateNode("RatD", Player.RatingD(0).ToString, xmlTW)

                CreateNode("RatE", Player.RatingE(0).ToString, xmlTW)

                CreateNode("CODENUMBR", Player.CodeNumber.Trim, xmlTW)
                CreateNode("CARDLINK", Player.CardLink.Trim, xmlTW)
                ' Each COLUMN string joins entries 0 to 12 through AddZero, each followed by "~"
                ' including the last, so splitting on "~" gives 13 values and an empty 14th. The
                ' Rating2 arrays give COLUMNA2 to COLUMNE2 in the same form.
                CreateNode("COLUMNA", AddZero(Player.RatingA(0)) & "~" & AddZero(Player.RatingA(1)) & "~" & AddZero(Player.RatingA(2)) & "~" & AddZero(Player.RatingA(3)) & "~" & AddZero(Player.RatingA(4)) & "~" & AddZero(Player.RatingA(5)) & "~" & AddZero(Player.RatingA(6)) & "~" & AddZero(Player.RatingA(7)) & "~" & AddZero(Player.RatingA(8)) & "~" & AddZero(Player.RatingA(9)) & "~" & AddZero(Player.RatingA(10)) & "~" & AddZero(Player.RatingA(11)) & "~" & AddZero(Player.RatingA(12)) & "~", xmlTW)
                CreateNode("COLUMNB", AddZero(Player.RatingB(0)) & "~" & AddZero(Player.RatingB(1)) & "~" & AddZero(Player.RatingB(2)) & "~" & AddZero(Player.RatingB(3)) & "~" & AddZero(Player.RatingB(4)) & "~" & AddZero(Player.RatingB(5)) & "~" & AddZero(Player.RatingB(6)) & "~" & AddZero(Player.RatingB(7)) & "~" & AddZero(Player.RatingB(8)) & "~" & AddZero(Player.RatingB(9)) & "~" & AddZero(Player.RatingB(10)) & "~" & AddZero(Player.RatingB(11)) & "~" & AddZero(Player.RatingB(12)) & "~", xmlTW)
                CreateNode("COLUMNC", AddZero(Player.RatingC(0)) & "~" & AddZero(Player.RatingC(1)) & "~" & AddZero(Player.RatingC(2)) & "~" & AddZero(Player.RatingC(3)) & "~" & AddZero(Player.RatingC(4)) & "~" & AddZero(Player.RatingC(5)) & "~" & AddZero(Player.RatingC(6)) & "~" & AddZero(Player.RatingC(7)) & "~" & AddZero(Player.RatingC(8)) & "~" & AddZero(Player.RatingC(9)) & "~" & AddZero(Player.RatingC(10)) & "~" & AddZero(Player.RatingC(11)) & "~" & AddZero(Player.RatingC(12)) & "~", xmlTW)
                CreateNode("COLUMND", AddZero(Player.RatingD(0)) & "~" & AddZero(Player.RatingD(1)) & "~" & AddZero(Player.RatingD(2)) & "~" & AddZero(Player.RatingD(3)) & "~" & AddZero(Player.RatingD(4)) & "~" & AddZero(Player.RatingD(5)) & "~" & AddZero(Player.RatingD(6)) & "~" & AddZero(Player.RatingD(7)) & "~" & AddZero(Player.RatingD(8)) & "~" & AddZero(Player.RatingD(9)) & "~" & AddZero(Player.RatingD(10)) & "~" & AddZero(Player.RatingD(11)) & "~" & AddZero(Player.RatingD(12)) & "~", xmlTW)
                CreateNode("COLUMNE", AddZero(Player.RatingE(0)) & "~" & AddZero(Player.RatingE(1)) & "~" & AddZero(Player.RatingE(2)) & "~" & AddZero(Player.RatingE(3)) & "~" & AddZero(Player.RatingE(4)) & "~" & AddZero(Player.RatingE(5)) & "~" & AddZero(Player.RatingE(6)) & "~" & AddZero(Player.RatingE(7)) & "~" & AddZero(Player.RatingE(8)) & "~" & AddZero(Player.RatingE(9)) & "~" & AddZero(Player.RatingE(10)) & "~" & AddZero(Player.RatingE(11)) & "~" & AddZero(Player.RatingE(12)) & "~", xmlTW)
                CreateNode("COLUMNA2", AddZero(Player.Rating2A(0)) & "~" & AddZero(Player.Rating2A(1)) & "~" & AddZero(Player.Rating2A(2)) & "~" & AddZero(Player.Rating2A(3)) & "~" & AddZero(Player.Rating2A(4)) & "~" & AddZero(Player.Rating2A(5)) & "~" & AddZero(Player.Rating2A(6)) & "~" & AddZero(Player.Rating2A(7)) & "~" & AddZero(Player.Rating2A(8)) & "~" & AddZero(Player.Rating2A(9)) & "~" & AddZero(Player.Rating2A(10)) & "~" & AddZero(Player.Rating2A(11)) & "~" & AddZero(Player.Rating2A(12)) & "~", xmlTW)
                CreateNode("COLUMNB2", AddZero(Player.Rating2B(0)) & "~" & AddZero(Player.Rating2B(1)) & "~" & AddZero(Player.Rating2B(2)) & "~" & AddZero(Player.Rating2B(3)) & "~" & AddZero(Player.Rating2B(4)) & "~" & AddZero(Player.Rating2B(5)) & "~" & AddZero(Player.Rating2B(6)) & "~" & AddZero(Player.Rating2B(7)) & "~" & AddZero(Player.Rating2B(8)) & "~" & AddZero(Player.Rating2B(9)) & "~" & AddZero(Player.Rating2B(10)) & "~" & AddZero(Player.Rating2B(11)) & "~" & AddZero(Player.Rating2B(12)) & "~", xmlTW)
                CreateNode("COLUMNC2", AddZero(Player.Rating2C(0)) & "~" & AddZero(Player.Rating2C(1)) & "~" & AddZero(Player.Rating2C(2)) & "~" & AddZero(Player.Rating2C(3)) & "~" & AddZero(Player.Rating2C(4)) & "~" & AddZero(Player.Rating2C(5)) & "~" & AddZero(Player.Rating2C(6)) & "~" & AddZero(Player.Rating2C(7)) & "~" & AddZero(Player.Rating2C(8)) & "~" & AddZero(Player.Rating2C(9)) & "~" & AddZero(Player.Rating2C(10)) & "~" & AddZero(Player.Rating2C(11)) & "~" & AddZero(Player.Rating2C(12)) & "~", xmlTW)
                CreateNode("COLUMND2", AddZero(Player.Rating2D(0)) & "~" & AddZero(Player.Rating2D(1)) & "~" & AddZero(Player.Rating2D(2)) & "~" & AddZero(Player.Rating2D(3)) & "~" & AddZero(Player.Rating2D(4)) & "~" & AddZero(Player.Rating2D(5)) & "~" & AddZero(Player.Rating2D(6)) & "~" & AddZero(Player.Rating2D(7)) & "~" & AddZero(Player.Rating2D(8)) & "~" & AddZero(Player.Rating2D(9)) & "~" & AddZero(Player.Rating2D(10)) & "~" & AddZero(Player.Rating2D(11)) & "~" & AddZero(Player.Rating2D(12)) & "~", xmlTW)
                CreateNode("COLUMNE2", AddZero(Player.Rating2E(0)) & "~" & AddZero(Player.Rating2E(1)) & "~" & AddZero(Player.Rating2E(2)) & "~" & AddZero(Player.Rating2E(3)) & "~" & AddZero(Player.Rating2E(4)) & "~" & AddZero(Player.Rating2E(5)) & "~" & AddZero(Player.Rating2E(6)) & "~" & AddZero(Player.Rating2E(7)) & "~" & AddZero(Player.Rating2E(8)) & "~" & AddZero(Player.Rating2E(9)) & "~" & AddZero(Player.Rating2E(10)) & "~" & AddZero(Player.Rating2E(11)) & "~" & AddZero(Player.Rating2E(12)) & "~", xmlTW)
                CreateNode("ADJECTIVE", "", xmlTW)

                CreateNode("AGE", Player.Age, xmlTW)
                CreateNode("AUDIBLE", Player.Audible, xmlTW)
                ' Trim(" ") strips only spaces, not other padding characters.
                CreateNode("DRAFT", Player.Draft.Trim(" "), xmlTW)
                CreateNode("FATIGUE", Player.Fatigue, xmlTW)
                CreateNode("FUMBLE", Player.Fumble, xmlTW)
                CreateNode("INJURY", Player.Injury, xmlTW)
                CreateNode("INTERCEPTION", Player.Interception, xmlTW)
                CreateNode("KCLETTER", Player.KCLetter, xmlTW)
                CreateNode("KCRATING", Player.KCRating, xmlTW)
                CreateNode("PCLETTER", Player.PCLetter, xmlTW)
                CreateNode("PCRATING", Player.PCRating, xmlTW)
                CreateNode("KRLETTER", Player.KRLetter, xmlTW)
                CreateNode("KRRATING", Player.KRRating, xmlTW)
                CreateNode("KRLONG", Player.KRLong, xmlTW)
                CreateNode("KRLONGFREQ", Player.LongFreqKO, xmlTW)
                CreateNode("PRLETTER", Player.PRLetter, xmlTW)
                CreateNode("PRRATING", Player.PRRating, xmlTW)
                CreateNode("PRLONG", Player.PRLong, xmlTW)
                CreateNode("PRLONGFREQ", Player.LongFreqPT, xmlTW)
                CreateNode("PRFAIRCATCH", Player.PRFairCatch, xmlTW)
                CreateNode("PASSFREQUENCY", Player.PassFrequency.Trim(" "), xmlTW)

                ' STATUS here is the raw league status, not the translated code used in
                ' PLAYERSTATUS; for a league record outside 1 to 5 no STATUS entry is written.
                Select Case LeagueCurrentRecord
                    Case 1
                        CreateNode("STATUS", Player.League1Status, xmlTW)
                    Case 2
                        CreateNode("STATUS", Player.League2Status, xmlTW)
                    Case 3
                        CreateNode("STATUS", Player.League3Status, xmlTW)
                    Case 4
                        CreateNode("STATUS", Player.League4Status, xmlTW)
                    Case 5
                        CreateNode("STATUS", Player.League5Status, xmlTW)
                End Select

                CreateNode("LONGFREQ", Player.LongFreq, xmlTW)

                CreateNode("MUDDER", Player.Mudder, xmlTW)

                CreateNode("PROTEAM", Player.NFLTeam.Trim, xmlTW)
                ' Same first-character test as the positions.
                If Asc(Mid(Player.Nickname, 1, 1)) <> 32 And Asc(Mid(Player.Nickname, 1, 1)) <> 0 Then
                    CreateNode("NICKNAME", Player.Nickname.Trim, xmlTW)
                Else
                    CreateNode("NICKNAME", "", xmlTW)
                End If
                CreateNode("RETLETTER", Player.RetLetter, xmlTW)
                CreateNode("RETLONG", Player.RetLong, xmlTW)

                CreateNode("RUNFREQUENCY", Player.RunFrequency.Trim(" "), xmlTW)
                CreateNode("SPEED", Player.Speed, xmlTW)
                ' Val reads the leading numeric part of FGLong, so "45" gives 45 and text with no
                ' leading digits gives 0.
                CreateNode("FGLNG", Val(Player.FGLong).ToString, xmlTW)

                ' Linemen and every unlisted position get the same games and games-started
                ' summary; a QB gets passing figures with Rat from PassStats(8), and backs and
                ' receivers get rushing and receiving figures. Example: a TE with 16 games, 2
                ' rushes for 10 yards and no rushing TDs, and 40 catches for 450 yards and 3 TDs
                ' gives "G 16 Att 2 Yds 10 TDs 0 Rec 40 Yds 450 TDs 3".
                Select Case Player.Position1.Trim
                    Case "T", "G", "C", "OL"
                        CreateNode("STATS", "G " & Player.GeneralStats(1).ToString & " GS " & Player.GeneralStats(2).ToString, xmlTW)
                    Case "QB"
                        CreateNode("STATS", "G " & Player.GeneralStats(1).ToString & " Att " & Player.PassStats(1).ToString & " Cmp " & Player.PassStats(2).ToString & " Yds " & Player.PassStats(3).ToString & " TDs " & Player.PassStats(4).ToString & " Int " & Player.PassStats(5).ToString & " Rat " & Player.PassStats(8).ToString, xmlTW)
                    Case "RB", "WR", "TE"
                        CreateNode("STATS", "G " & Player.GeneralStats(1).ToString & " Att " & Player.RushStats(1).ToString & " Yds " & Player.RushStats(2).ToString & " TDs " & Player.RushStats(4).ToString & " Rec " & Player.RecStats(1).ToString & " Yds " & Player.RecStats(2).ToString & " TDs " & Player.RecStats(4).ToString, xmlTW)
                    Case Else
                        CreateNode("STATS", "G " & Player.GeneralStats(1).ToString & " GS " & Player.GeneralStats(2).ToString, xmlTW)
                End Select

                ' Closes this PLAYER before the next index is handled.
                xmlTW.WriteEndElement()
            Else
                ' The blank entry repeats the filled entry's element names in the same order,
                ' always including STATUS.
                xmlTW.WriteStartElement("PLAYER")
                CreateAttribute("NUM", X.ToString, xmlTW)
                CreateNode("NUMBR", "", xmlTW)
                CreateNode("FIRST_NAME", "", xmlTW)
                CreateNode("LAST_NAME", "", xmlTW)
                CreateNode("POS1", "", xmlTW)
                CreateNode("POS2", "", xmlTW)
                CreateNode("POS3", "", xmlTW)
                CreateNode("SECONDARYPOSITION", "", xmlTW)
                CreateNode("RatX", "", xmlTW)
                CreateNode("RatA", "", xmlTW)
                CreateNode("RatB", "", xmlTW)

                CreateNode("RatC", "", xmlTW)

                CreateNode("RatD", "", xmlTW)

                CreateNode("RatE", "", xmlTW)

                CreateNode("CODENUMBR", "", xmlTW)
                CreateNode("CARDLINK", "", xmlTW)
                CreateNode("COLUMNA", "", xmlTW)
                CreateNode("COLUMNB", "", xmlTW)
                CreateNode("COLUMNC", "", xmlTW)
                CreateNode("COLUMND", "", xmlTW)
                CreateNode("COLUMNE", "", xmlTW)
                CreateNode("COLUMNA2", "", xmlTW)
                CreateNode("COLUMNB2", "", xmlTW)
                CreateNode("COLUMNC2", "", xmlTW)
                CreateNode("COLUMND2", "", xmlTW)
                CreateNode("COLUMNE2", "", xmlTW)
                CreateNode("ADJECTIVE", "", xmlTW)

                CreateNode("AGE", "", xmlTW)
                CreateNode("AUDIBLE", "", xmlTW)
                CreateNode("DRAFT", "", xmlTW)
                CreateNode("FATIGUE", "", xmlTW)
                CreateNode("FUMBLE", "", xmlTW)
                CreateNode("INJURY", "", xmlTW)
                CreateNode("INTERCEPTION", "", xmlTW)
                CreateNode("KCLETTER", "", xmlTW)
                CreateNode("KCRATING", "", xmlTW)
                CreateNode("PCLETTER", "", xmlTW)
                CreateNode("PCRATING", "", xmlTW)
                CreateNode("KRLETTER", "", xmlTW)
                CreateNode("KRRATING", "", xmlTW)
                CreateNode("KRLONG", "", xmlTW)
                CreateNode("KRLONGFREQ", "", xmlTW)
                CreateNode("PRLETTER", "", xmlTW)
                CreateNode("PRRATING", "", xmlTW)
                CreateNode("PRLONG", "", xmlTW)
                CreateNode("PRLONGFREQ", "", xmlTW)
                CreateNode("PRFAIRCATCH", "", xmlTW)
                CreateNode("PASSFREQUENCY", "".Trim(" "), xmlTW)
                CreateNode("STATUS", "", xmlTW)

                CreateNode("LONGFREQ", "", xmlTW)
                CreateNode("MUDDER", "", xmlTW)
                CreateNode("PROTEAM", "", xmlTW)
                CreateNode("NICKNAME", "", xmlTW)
                CreateNode("RETLETTER", "", xmlTW)
                CreateNode("RETLONG", "", xmlTW)
                CreateNode("RUNFREQUENCY", "", xmlTW)

                CreateNode("SPEED", "", xmlTW)
                CreateNode("FGLNG", "", xmlTW)
                CreateNode("STATS", "", xmlTW)
                xmlTW.WriteEndElement()
            End If
        Next
        xmlTW.WriteEndElement() 'players 

        xmlTW.WriteEndElement() 'statsdata

        ' WriteEndDocument closes anything still open; Close then flushes the output and releases
        ' StatsFile.
        xmlTW.WriteEndDocument()
        xmlTW.Close()

    End Sub

End Class
