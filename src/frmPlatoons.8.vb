' Each routine fills the platoon screen with one stored eleven-man unit: a defensive package, a
' kick or punt return or cover team, field goal, or a substitutes list. It reads the current team
' record from the team file and sets Platoon to a number unique to that unit (6 through 18). It
' then walks the unit's 11 slots, giving each a position label in P and passing label, stored
' value and slot index to ShowPlatoon. ShowTeam and Totals run last. Four button handlers then
' compute a return or coverage rating from league stats and read the team record again.
Option Strict Off
Option Explicit On
Partial Public Class frmPlatoons
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' The 3-4 unit comes from DPackage1 and has three linemen, four linebackers, two corners and
    ''' two safeties. Slots 4 and 5 both get the label "ILB ", so the two inside linebackers are
    ''' told apart only by slot index.
    ''' </summary>
    Public Sub PlatDef344()
        ' Platoon records which unit is on screen, and every routine here sets its own value.
        ' Anything that later acts on the displayed unit depends on this being set before the
        ' slots are shown.
        Platoon = 6
        lblPlatoon.Text = "3-4 Defense"
        ' Every platoon routine reloads the team from disk, so any change to TeamBritero.Team that was
        ' not written back is discarded when a unit is chosen.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord) 'Retrieves current team from the Team file
        ' x is the slot index, and y is the value stored at that index in the chosen package
        ' array. Both are Short, matching the 0 to 10 range used throughout this file.
        Dim x As Short
        Dim y As Short

        ' The loop always covers exactly 11 slots, and P(x) is overwritten on each pass. This
        ' means no label from the previously shown unit survives in P(0) through P(10).
        For x = 0 To 10 'Pulls the 3-4 defense package from the disk to the screen.
            ' The stored package entry is passed to ShowPlatoon unchanged; this routine does not
            ' check or convert it.
            y = TeamBritero.Team.DPackage1(x)
            Select Case x
                Case 0
                    P(x) = "LDE "
                Case 1
                    P(x) = "NT  "
                Case 2
                    P(x) = "RDE "
                Case 3
                    P(x) = "LLB "
                Case 4
                    P(x) = "ILB "
                Case 5
                    P(x) = "ILB "
                Case 6
                    P(x) = "RLB "
                Case 7
                    P(x) = "LCB "
                Case 8
                    P(x) = "RCB "
                Case 9
                    P(x) = "SS  "
                Case 10
                    P(x) = "FS  "
            End Select
            ' ShowPlatoon is called once per slot in index order, with the label first, then the
            ' stored value, then the slot number.
            ShowPlatoon(P(x), y, x)
        Next x

        ' ShowTeam gets the same record number that FileGet just read, so both work from the same
        ' team. Totals is called only after ShowTeam.
        ShowTeam(TeamBritero.TeamCurrentRecord) 'Shows new ratings on the screen
        Totals()
    End Sub

    Private Sub btnDef434_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDef434.Click
        PlatDef434()
    End Sub
    ''' <summary>
    ''' The 4-3 unit comes from DPackage2 and sets Platoon to 7. It has four linemen in slots 0 to 3
    ''' and three linebackers (LLB, MLB, RLB) in slots 4 to 6, so the label layout differs from the
    ''' 3-4 even though the secondary slots match.
    ''' </summary>
    Public Sub PlatDef434()
        Platoon = 7
        lblPlatoon.Text = "4-3 Defense"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord) 'This retrieves the Team from the disk
        Dim x As Short
        Dim y As Short

        For x = 0 To 10 'Retrieves the Defensive package from the Team file
            y = TeamBritero.Team.DPackage2(x)
            Select Case x 'Names the position that the previous ratings are to be put in on the screen's platoon.
                Case 0
                    P(x) = "LDE "
                Case 1
                    P(x) = "LDT "
                Case 2
                    P(x) = "RDT "
                Case 3
                    P(x) = "RDE "
                Case 4
                    P(x) = "LLB "
                Case 5
                    P(x) = "MLB "
                Case 6
                    P(x) = "RLB "
                Case 7
                    P(x) = "LCB "
                Case 8
                    P(x) = "RCB "
                Case 9
                    P(x) = "SS  "
                Case 10
                    P(x) = "FS  "
            End Select
            ShowPlatoon(P(x), y, x) 'This sends the ratings that come from the disk onto the screen
        Next x

        ShowTeam(TeamBritero.TeamCurrentRecord) 'ShowTeam puts the averages on the screen. TeamCurrentRecord stores the value of what number in the file the the Team is.
        Totals()

    End Sub

    Private Sub btnDef524_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDef524.Click
        PlatDef524()
    End Sub
    ''' <summary>
    ''' The short yardage unit comes from DPackage3 and sets Platoon to 8. It puts five linemen in
    ''' slots 0 to 4, two outside linebackers, two corners, an "LB/S" slot and a single safety in
    ''' slot 10. There is no FS label in this unit.
    ''' </summary>
    Public Sub PlatDef524()

        Platoon = 8
        lblPlatoon.Text = "Short Yardage Defense"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.DPackage3(x)
            Select Case x
                Case 0
                    P(x) = "LDE "
                Case 1
                    P(x) = "LDT "
                Case 2
                    P(x) = "NT  "
                Case 3
                    P(x) = "RDT "
                Case 4
                    P(x) = "RDE "
                Case 5
                    P(x) = "LLB "
                Case 6
                    P(x) = "RLB "
                Case 7
                    P(x) = "LCB "
                Case 8
                    P(x) = "RCB "
                Case 9
                    P(x) = "LB/S"
                Case 10
                    P(x) = "SS  "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()
    End Sub

    Private Sub btnDef425_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDef425.Click
        PlatDef425()
    End Sub
    ''' <summary>
    ''' The nickel unit comes from DPackage4 and sets Platoon to 9. It matches the 4-3 layout except
    ''' that slot 5, the middle linebacker spot there, is labelled "DB ".
    ''' </summary>
    Public Sub PlatDef425()

        Platoon = 9
        lblPlatoon.Text = "Nickel Defense"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.DPackage4(x)
            Select Case x
                Case 0
                    P(x) = "LDE "
                Case 1
                    P(x) = "LDT "
                Case 2
                    P(x) = "RDT "
                Case 3
                    P(x) = "RDE "
                Case 4
                    P(x) = "LLB "
                Case 5
                    P(x) = "DB  "
                Case 6
                    P(x) = "RLB "
                Case 7
                    P(x) = "LCB "
                Case 8
                    P(x) = "RCB "
                Case 9
                    P(x) = "SS  "
                Case 10
                    P(x) = "FS  "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    Private Sub btnDef416_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDef416.Click
        PlatDef416()
    End Sub
    ''' <summary>
    ''' The dime unit comes from DPackage5 and sets Platoon to 10. Slots 4 and 6, the outside
    ''' linebacker spots in the 4-3, become DB1 and DB2, while slot 5 stays MLB.
    ''' </summary>
    Public Sub PlatDef416()

        Platoon = 10
        lblPlatoon.Text = "Dime Defense"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.DPackage5(x)
            Select Case x
                Case 0
                    P(x) = "LDE "
                Case 1
                    P(x) = "LDT "
                Case 2
                    P(x) = "RDT "
                Case 3
                    P(x) = "RDE "
                Case 4
                    P(x) = "DB1 "
                Case 5
                    P(x) = "MLB "
                Case 6
                    P(x) = "DB2 "
                Case 7
                    P(x) = "LCB "
                Case 8
                    P(x) = "RCB "
                Case 9
                    P(x) = "SS  "
                Case 10
                    P(x) = "FS  "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    ''' <summary>
    ''' PlatKORet runs first, so TeamBritero.Team holds a fresh copy of the record before Players(1)
    ''' is tested. The rating is worked out only when that entry is nonzero and the league's current
    ''' record is 1.
    ''' </summary>
    Private Sub btnKORet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnKORet.Click
        PlatKORet()
        If TeamBritero.Team.Players(1) <> 0 And LeagueBritero.LeagueCurrentRecord = 1 Then
            Dim P1 As Short
            ' Players(1) is used directly as the record number in the player file. The player read
            ' here replaces whatever PlayerBritero2006.Player held before.
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(1))
            ' Int rounds down, so adding 0.5 rounds to the nearest whole number. Example: stat 15
            ' minus stat 13 equals 3 and StdDev("KORet") is 6, giving 77 + 2 + 0.5 = 79.5, which
            ' is shown as 79.
            P1 = Int(77 + 4 * (PlayerBritero2006.Player.LeagueStats(15) - PlayerBritero2006.Player.LeagueStats(13)) / StdDev("KORet") + 0.5)
            ' This text is written after PlatKORet has run, so it is the last value this handler
            ' puts in txtKORetTotal.
            txtKORetTotal.Text = CStr(P1)
        End If
        ' This re-reads the team record so TeamBritero.Team matches the file once the rating step has
        ' finished.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
    End Sub
    ''' <summary>
    ''' The kick return unit comes from KORetPackage and sets Platoon to 11. Slots 0 to 8 are the
    ''' nine front positions from LW to RW, and slots 9 and 10 are the two returners.
    ''' </summary>
    Public Sub PlatKORet()

        Platoon = 11
        lblPlatoon.Text = "KO Return"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.KORetPackage(x)
            Select Case x
                Case 0
                    P(x) = "LW  "
                Case 1
                    P(x) = "LE  "
                Case 2
                    P(x) = "LT  "
                Case 3
                    P(x) = "LG  "
                Case 4
                    P(x) = "C   "
                Case 5
                    P(x) = "RG  "
                Case 6
                    P(x) = "RT  "
                Case 7
                    P(x) = "RE  "
                Case 8
                    P(x) = "RW  "
                Case 9
                    P(x) = "Rt1 "
                Case 10
                    P(x) = "Rt2 "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    ''' <summary>
    ''' This handler follows the kick return handler step by step but uses punt return stats and the
    ''' PTRet spread. The rating is again limited to a nonzero Players(1) and league record 1.
    ''' </summary>
    Private Sub btnDefPTRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDefPTRet.Click
        PlatPTRet()
        If TeamBritero.Team.Players(1) <> 0 And LeagueBritero.LeagueCurrentRecord = 1 Then
            Dim P1 As Short
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(1))
            ' The punt return rating is centred on 77, like the kick return one. Example: stat 17
            ' minus stat 14 equals -4 and StdDev("PTRet") is 8, giving 77 - 2 + 0.5 = 75.5, which
            ' is shown as 75.
            P1 = Int(77 + 4 * (PlayerBritero2006.Player.LeagueStats(17) - PlayerBritero2006.Player.LeagueStats(14)) / StdDev("PTRet") + 0.5)
            txtPTRetTotal.Text = CStr(P1)
        End If
        ' Reading the record again leaves TeamBritero.Team matching the file after the player
        ' lookup, as in the kick return handler.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
    End Sub
    ''' <summary>
    ''' The punt return unit uses the same eleven labels as the kick return unit but reads
    ''' PTRetPackage and sets Platoon to 12.
    ''' </summary>
    Public Sub PlatPTRet()


        Platoon = 12
        lblPlatoon.Text = "PT Return"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.PTRetPackage(x)
            Select Case x
                Case 0
                    P(x) = "LW  "
                Case 1
                    P(x) = "LE  "
                Case 2
                    P(x) = "LT  "
                Case 3
                    P(x) = "LG  "
                Case 4
                    P(x) = "C   "
                Case 5
                    P(x) = "RG  "
                Case 6
                    P(x) = "RT  "
                Case 7
                    P(x) = "RE  "
                Case 8
                    P(x) = "RW  "
                Case 9
                    P(x) = "Rt1 "
                Case 10
                    P(x) = "Rt2 "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    ''' <summary>
    ''' The kickoff coverage handler shows the unit first, then computes its rating under the same
    ''' two conditions as the return handlers.
    ''' </summary>
    Private Sub btnKOCov_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnKOCov.Click
        PlatKOCov()
        If TeamBritero.Team.Players(1) <> 0 And LeagueBritero.LeagueCurrentRecord = 1 Then
            Dim P1 As Short
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(1))
            ' The team's first player is read first, as for the return ratings. The coverage
            ' rating centres on 33 instead of 77. Example: a stat gap of -2 with StdDev 4 gives
            ' 33 - 2 + 0.5 = 31.5, shown as 31.
            P1 = Int(33 + 4 * (PlayerBritero2006.Player.LeagueStats(13) - PlayerBritero2006.Player.LeagueStats(16)) / StdDev("KOCov") + 0.5)
            txtKOCovTotal.Text = CStr(P1)
        End If
        ' The team record is read once more so the team data matches the file when the handler
        ' ends.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
    End Sub
    ''' <summary>
    ''' The kickoff cover unit comes from KOPackage and sets Platoon to 13. Slot 4 is "Wdg " rather
    ''' than a center, and slots 9 and 10 are a safety and the kicker.
    ''' </summary>
    Public Sub PlatKOCov()


        Platoon = 13
        lblPlatoon.Text = "KO Cover"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.KOPackage(x)
            Select Case x
                Case 0
                    P(x) = "LW  "
                Case 1
                    P(x) = "LE  "
                Case 2
                    P(x) = "LT  "
                Case 3
                    P(x) = "LG  "
                Case 4
                    P(x) = "Wdg "
                Case 5
                    P(x) = "RG  "
                Case 6
                    P(x) = "RT  "
                Case 7
                    P(x) = "RE  "
                Case 8
                    P(x) = "RW  "
                Case 9
                    P(x) = "Saf "
                Case 10
                    P(x) = "K   "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    ''' <summary>
    ''' The punt coverage handler shows the unit first, then writes its rating to txtPTCovTotal
    ''' under the same conditions as the other three rating handlers.
    ''' </summary>
    Private Sub btnPTCov_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPTCov.Click
        PlatPTCov()
        If TeamBritero.Team.Players(1) <> 0 And LeagueBritero.LeagueCurrentRecord = 1 Then
            Dim P1 As Short
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(1))
            ' As with kickoff coverage, this uses the team's first player, read just above. Stat
            ' 14 minus stat 18 is scaled by the PTCov spread around 33 and rounded the same way.
            P1 = Int(33 + 4 * (PlayerBritero2006.Player.LeagueStats(14) - PlayerBritero2006.Player.LeagueStats(18)) / StdDev("PTCov") + 0.5)
            txtPTCovTotal.Text = CStr(P1)
        End If
        ' As in the other rating handlers, the final read leaves TeamBritero.Team matching the
        ' stored record.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
    End Sub
    ''' <summary>
    ''' The punt cover unit comes from PTPackage and sets Platoon to 14. It keeps the nine front
    ''' labels of the return units, then puts an up back in slot 9 and the punter in slot 10.
    ''' </summary>
    Public Sub PlatPTCov()

        Platoon = 14
        lblPlatoon.Text = "Punt Cover"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.PTPackage(x)
            Select Case x
                Case 0
                    P(x) = "LW  "
                Case 1
                    P(x) = "LE  "
                Case 2
                    P(x) = "LT  "
                Case 3
                    P(x) = "LG  "
                Case 4
                    P(x) = "C   "
                Case 5
                    P(x) = "RG  "
                Case 6
                    P(x) = "RT  "
                Case 7
                    P(x) = "RE  "
                Case 8
                    P(x) = "RW  "
                Case 9
                    P(x) = "UpB "
                Case 10
                    P(x) = "P   "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    ''' <summary>
    ''' Unlike the return and coverage buttons, this handler only shows the unit and computes no
    ''' rating.
    ''' </summary>
    Private Sub btnFG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFG.Click
        PlatFG()
    End Sub
    ''' <summary>
    ''' The field goal unit comes from the FieldGoal array and sets Platoon to 15. The nine front
    ''' labels match the punt team, with the holder in slot 9 and the kicker in slot 10.
    ''' </summary>
    Public Sub PlatFG()

        Platoon = 15
        lblPlatoon.Text = "Field Goal"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.FieldGoal(x)
            Select Case x
                Case 0
                    P(x) = "LW  "
                Case 1
                    P(x) = "LE  "
                Case 2
                    P(x) = "LT  "
                Case 3
                    P(x) = "LG  "
                Case 4
                    P(x) = "C   "
                Case 5
                    P(x) = "RG  "
                Case 6
                    P(x) = "RT  "
                Case 7
                    P(x) = "RE  "
                Case 8
                    P(x) = "RW  "
                Case 9
                    P(x) = "H   "
                Case 10
                    P(x) = "K   "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    Private Sub btnOffSubs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOffSubs.Click
        PlatOffSubs()
    End Sub
    ''' <summary>
    ''' The offensive substitutes come from OBackups and set Platoon to 16. The labels run in this
    ''' order: three linemen, one quarterback, three running backs, three receivers and a tight end.
    ''' </summary>
    Public Sub PlatOffSubs()


        Platoon = 16
        lblPlatoon.Text = "Offense Substitutes"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.OBackups(x)
            Select Case x
                Case 0
                    P(x) = "OL1 "
                Case 1
                    P(x) = "OL2 "
                Case 2
                    P(x) = "OL3 "
                Case 3
                    P(x) = "QB  "
                Case 4
                    P(x) = "RB1 "
                Case 5
                    P(x) = "RB2 "
                Case 6
                    P(x) = "RB3 "
                Case 7
                    P(x) = "WR1 "
                Case 8
                    P(x) = "WR2 "
                Case 9
                    P(x) = "WR3 "
                Case 10
                    P(x) = "TE  "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    Private Sub btnDefSubs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDefSubs.Click
        PlatDefSubs()
    End Sub
    ''' <summary>
    ''' The defensive substitutes come from DBackups and set Platoon to 17. Only nine named backup
    ''' slots are used: three linemen, three linebackers and three backs.
    ''' </summary>
    Public Sub PlatDefSubs()

        Platoon = 17
        lblPlatoon.Text = "Defense Substitutes"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.DBackups(x)
            Select Case x
                Case 0
                    P(x) = "DL1 "
                Case 1
                    P(x) = "DL2 "
                Case 2
                    P(x) = "DL3 "
                Case 3
                    P(x) = "LB1 "
                Case 4
                    P(x) = "LB2 "
                Case 5
                    P(x) = "LB3 "
                Case 6
                    P(x) = "DB1 "
                Case 7
                    P(x) = "DB2 "
                Case 8
                    P(x) = "DB3 "
                Case 9
                    ' Slots 9 and 10 are still read from DBackups and passed to ShowPlatoon, but
                    ' with the longer "Do not use " label in place of a four-character position
                    ' code.
                    P(x) = "Do not use "
                Case 10
                    P(x) = "Do not use "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    Private Sub btnSpecSubs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSpecSubs.Click
        PlatSpecSubs()
    End Sub
    ''' <summary>
    ''' The special team substitutes come from SBackups and set Platoon to 18. The labels cover two
    ''' punt returners, two kick returners, three cover men, a punter and a kicker, with slots 9 and
    ''' 10 marked "Do not use ".
    ''' </summary>
    Public Sub PlatSpecSubs()

        Platoon = 18
        lblPlatoon.Text = "Special Team Substitutes"
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        Dim x As Short
        Dim y As Short

        For x = 0 To 10
            y = TeamBritero.Team.SBackups(x)
            Select Case x
                Case 0
                    P(x) = "PR1 "
                Case 1
                    P(x) = "PR2 "
                Case 2
                    P(x) = "KR1 "
                Case 3
                    P(x) = "KR2 "
                Case 4
                    P(x) = "ST1 "
                Case 5
                    P(x) = "ST2 "
                Case 6
                    P(x) = "ST3 "
                Case 7
                    P(x) = "P   "
                Case 8
                    P(x) = "K   "
                Case 9
                    P(x) = "Do not use "
                Case 10
                    P(x) = "Do not use "
            End Select
            ShowPlatoon(P(x), y, x)
        Next x


        ShowTeam(TeamBritero.TeamCurrentRecord)
        Totals()

    End Sub

    ''' <summary>
    ''' AddPlayer always gets the constant 12, whichever unit Platoon currently names.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAdd.Click
        AddPlayer(12)

    End Sub
End Class
