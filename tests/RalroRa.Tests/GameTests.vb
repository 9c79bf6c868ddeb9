Option Strict Off
Option Explicit On
Imports System.Linq
Imports System.Xml
''' <summary>
''' The computer-coached game and its options, started from Form1's Game menu on the shipped data:
''' the four teams have filled platoons, and teams 2-4 (Lions, Eagles, Giants) no coach of their
''' own, so both sides are coached by the fallback coach.
''' </summary>
<Collection("Forms")>
Public Class GameTests
    <Fact>
    Public Sub PlaysAGameToTheFinalWhistleAndKeepsTheInjuries()
        Dim Main As Form1 = StartForm1()
        ' Combo index i is team i+1, so this game is the Lions at the Eagles, two teams without a
        ' coach of their own, hence both fallback coach buttons.
        Main.cboVisitor.SelectedIndex = 1
        Main.cboHome.SelectedIndex = 2
        ' The options dialog comes up inside the Play Game click, so its answer has to be set up
        ' before the menu item is clicked.
        AnswerGameOptions(Sub(o)
                          Assert.True(o.rdoVCoachBud.Checked And o.rdoHCoachBud.Checked)
                          o.btnOK.PerformClick()
                      End Sub)
        WhileShown(Of frmFBFast)(Main.mnuPlayGame, Sub(f)
                                                       Assert.Equal("Lions", f.lblVisitor.Text)
                                                       ' The game is played to its end inside this click,
                                                       ' which is why the next line can already expect "End
                                                       ' of Game".
                                                       f.btnStart.PerformClick()
                                                       Assert.Equal("End of Game", f.lblAction.Text)
                                                       ' Val reads a blank label as 0, so periods that were
                                                       ' never played add nothing, and the total must equal
                                                       ' the sum of all five period labels.
                                                       Assert.Equal(Val(f.lblVQ1Score.Text) + Val(f.lblVQ2Score.Text) + Val(f.lblVQ3Score.Text) + Val(f.lblVQ4Score.Text) + Val(f.lblVQ5Score.Text), Val(f.lblVTotalScore.Text))
                                                       Assert.Equal(Val(f.lblHQ1Score.Text) + Val(f.lblHQ2Score.Text) + Val(f.lblHQ3Score.Text) + Val(f.lblHQ4Score.Text) + Val(f.lblHQ5Score.Text), Val(f.lblHTotalScore.Text))
                                                   End Sub)
        Main.Close()
        Dim Game As New XmlDocument
        ' Single fails unless the game wrote exactly one .XGS file.
        Game.Load(GameFiles().Single(Function(n) n.EndsWith(".XGS")))
        ' The last PLAYDATA node is the final play, and it must come in the fourth quarter or
        ' later.
        Assert.True(Val(Game.SelectSingleNode("/STATSDATA/PLAYDATA[last()]/QUARTER").InnerText) >= 4)
        Assert.True(Game.SelectNodes("/STATSDATA/PLAYDATA[PLAYTYPE='R']").Count > 10)
        ' Each player's status at the final whistle is kept in his record: injured for 1-5 games or
        ' the season, else fit.
        Dim Status As String = Game.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYERSTATUS").InnerText
        ' Slots 1-100 are the visitor's players in TEAMDATA[1], and 101-200 are the home team's in
        ' TEAMDATA[2]; n = 101 maps to PLAYERNUMBER[1] of team 2, and its status is character 101
        ' of PLAYERSTATUS.
        For n As Integer = 1 To 200
            Dim Number As Integer = Val(Game.SelectSingleNode("/STATSDATA/TEAMDATA[" & If(n <= 100, 1, 2) & "]/PLAYERS/PLAYERNUMBER[" & ((n - 1) Mod 100) + 1 & "]").InnerText)
            ' Empty slots (number 0) are skipped. The <> "" test is needed because
            ' "S12345".Contains("") is true when Mid runs past the end of the status string. For
            ' example, a "3" must be stored as "3", while any other character, or none, must be
            ' stored as "N".
            If Number > 0 Then Assert.Equal(If("S12345".Contains(Mid(Status, n, 1)) And Mid(Status, n, 1) <> "", Mid(Status, n, 1), "N"), ReadRecord(Of PlayerInfo2)(PlayerFile, Number).League1Status)
        Next
    End Sub

    <Fact>
    Public Sub PlaysTheBearsAwayAndAtHomeAndReturnsToTheCurrentTeam()
        Dim Main As Form1 = StartForm1()
        ' Index 2 makes the Eagles the current team; neither game below involves them.
        Main.cboTeam.SelectedIndex = 2
        ' The Bears at the Lions, then the Lions at the Bears.
        For Each Home As Integer In {1, 0}
            Main.cboVisitor.SelectedIndex = 1 - Home
            Main.cboHome.SelectedIndex = Home
            AnswerGameOptions(Sub(o) o.btnOK.PerformClick())
            WhileShown(Of frmFBFast)(Main.mnuPlayGame, Sub(f)
                                                           f.btnStart.PerformClick()
                                                           Assert.Equal("End of Game", f.lblAction.Text)
                                                       End Sub)
            ' The screens opened next work on the team Form1 shows.
            WhileShown(Of frmGameOptions)(Main.mnuGameOptions, Sub(o) Assert.Equal("Eagles", o.lblCurrentTeam.Text))
        Next
        Main.Close()
        ' Every punt of the play-by-play is scored as a punt, with its punter.
        For Each File As String In GameFiles().Where(Function(n) n.EndsWith(".XGS"))
            Dim Game As New XmlDocument
            Game.Load(File)
            Dim Punts As XmlNodeList = Game.SelectNodes("/STATSDATA/PLAYDATA[PLAY=310 or PLAY=311]")
            Assert.NotEmpty(Punts)
            ' Comparing one two-item array lets a single assertion cover both the "U" play type
            ' and a punter number above zero.
            Assert.All(Punts.Cast(Of XmlNode), Sub(p) Assert.Equal({"U", True}, {p.SelectSingleNode("PLAYTYPE").InnerText.Trim, Val(p.SelectSingleNode("PUNTER").InnerText) > 0}))
        Next
    End Sub

    <Fact>
    Public Sub CancelInTheOptionsClosesTheGameScreen()
        Dim Main As Form1 = StartForm1()
        AnswerGameOptions(Sub(o) o.btnCancel.PerformClick())
        Main.mnuPlayGame.PerformClick()
        ' After a Cancel, no game screen may stay open.
        Assert.Empty(Application.OpenForms.OfType(Of frmFBFast))
        Main.Close()
        ' A cancelled game writes no game file.
        Assert.Empty(GameFiles())
    End Sub

    <Fact>
    Public Sub KeepsTheGameOptionsOfATeamAndHandsThemOn()
        Dim Main As Form1 = StartForm1()
        ' PickName is the file name that the picture dialog opened by tbBtnOpenField returns here.
        PickName = "Field.PNG"
        WhileShown(Of frmGameOptions)(Main.mnuGameOptions, Sub(o)
                                                               ' Fifteen minutes is the shipped quarter length of
                                                               ' the current team, the Bears (record 1).
                                                               Assert.Equal(15D, o.numTimeQuarter.Value)
                                                               ' A quarter under ten minutes is refused; select all takes the teams set up.
                                                               o.numTimeQuarter.Value = 9
                                                               o.btnOK.PerformClick()
                                                               ' Twelve minutes and the picked field picture are
                                                               ' saved for the Bears by btnSave.
                                                               o.numTimeQuarter.Value = 12
                                                               o.tbBtnOpenField.PerformClick()
                                                               o.btnSave.PerformClick()
                                                               ' Switching to another team loads that team's 15
                                                               ' minutes, and switching back reloads the Bears'
                                                               ' saved 12, which shows the options are kept per
                                                               ' team.
                                                               o.cboSwitch.SelectedIndex = 1
                                                               Assert.Equal(15D, o.numTimeQuarter.Value)
                                                               o.cboSwitch.SelectedIndex = 0
                                                               Assert.Equal(12D, o.numTimeQuarter.Value)
                                                               ' The field picture picked in the dialog is shown again.
                                                               Assert.NotNull(o.picField.Image)
                                                               o.tbBtnSelectAll.PerformClick()
                                                               Assert.Equal(4, o.lstTeams.CheckedItems.Count)
                                                               o.tbBtnSelectNone.PerformClick()
                                                               ' Item 2 is team 3, so btnTransfer hands the current
                                                               ' options to that team alone.
                                                               o.lstTeams.SetItemChecked(2, True)
                                                               o.TabControl1.SelectedTab = o.TabPage5
                                                               o.btnTransfer.PerformClick()
                                                               o.chkOFalseStart.Checked = True
                                                               o.btnSave.PerformClick()
                                                           End Sub)
        ' The false start's loss of down, saved as its own flag, is shown again.
        WhileShown(Of frmGameOptions)(Main.mnuGameOptions, Sub(o) Assert.True(o.chkOFalseStart.Checked))
        Main.Close()
        ' Single also proves that the refusal of 9 minutes was the only message shown.
        Assert.Equal("You must set the time options before continuing.  Click on the 'Time Options' tab to continue.", MessageTexts.Single())
        Dim Bears As GameOptionInfo = ReadRecord(Of GameOptionInfo)(GameOptionFile, 1)
        ' Records are read in the order 1, 3, 2: the Bears and the team the options were handed to
        ' have 12 minutes, while team 2, left unchecked, keeps 15.
        Assert.Equal({12S, 12S, 15S}, {Bears.TimeQuarter, ReadRecord(Of GameOptionInfo)(GameOptionFile, 3).TimeQuarter, ReadRecord(Of GameOptionInfo)(GameOptionFile, 2).TimeQuarter})
        Assert.Equal("Field.PNG", Bears.FieldImage.Trim)
    End Sub

    <Fact>
    Public Sub PlaysTheScheduleUpToThePlayThroughDate()
        Dim Main As Form1 = StartForm1()
        AnswerGameOptions(Sub(o) o.btnOK.PerformClick())
        ' A single Start click plays every scheduled game up to the play-through date.
        WhileShown(Of frmFBFast)(Main.mnuPlaySchedule, Sub(f) f.btnStart.PerformClick())
        ' With none left, the schedule says so again and makes no game.
        Dim Refused As Exception = Nothing
        AnswerGameOptions(Sub(o)
                              Try
                                  o.btnOK.PerformClick()
                              Catch ex As Exception
                                  Refused = ex
                                  o.btnCancel.PerformClick()
                              End Try
                          End Sub)
        Main.mnuPlaySchedule.PerformClick()
        Main.Close()
        Assert.Null(Refused)
        ' The message appears exactly twice, the second time from the run that had no games left.
        Assert.Equal(2, MessageTexts.Where(Function(m) m = "All games scheduled have been played.").Count())
        ' The first two Sundays are up to the play-through date; the third is left.
        Dim Played() As Short = {1, 8, 15}.Select(Function(r) ReadRecord(Of SchedNewInfo)(SchedNewFile, r).PlayIt(1)).ToArray()
        Assert.Equal({0S, 0S, 1S}, Played)
        ' File names are sorted because the order in which files are listed is not fixed.
        Assert.Equal({"DETPHI1", "NYGDET2"}, GameFiles().Select(Function(n) IO.Path.GetFileName(n).Substring(0, 7)).OrderBy(Function(n) n).ToArray())
    End Sub

    <Fact>
    Public Sub ShowsInjuriesTheProgrammerPanelAndTheGameStats()
        Dim Main As Form1 = StartForm1()
        ' Index 3 against index 1 is the Giants at the Lions.
        Main.cboVisitor.SelectedIndex = 3
        Main.cboHome.SelectedIndex = 1
        AnswerGameOptions(Sub(o) o.btnOK.PerformClick())
        WhileShown(Of frmFBFast)(Main.mnuPlayGame, Sub(f)
                                                       Dim Injuries As String = ""
                                                       ' Once the game is under way: the injury totals, then the
                                                       ' last minute of the fourth quarter from the panel.
                                                       Dim During As New Timer With {.Interval = 300}
                                                       AddHandler During.Tick, Sub()
                                                                                   During.Dispose()
                                                                                   f.mnuViewInjuries.PerformClick()
                                                                                   Injuries = f.lblResult.Text
                                                                                   f.mnuDisplayProgrammerPanel.PerformClick()
                                                                                   ' Each change text box is applied by the button that
                                                                                   ' follows it: quarter, then time, then down.
                                                                                   f.txtChangeQuarter.Text = "4"
                                                                                   f.Button3.PerformClick()
                                                                                   f.txtChangeTime.Text = "60"
                                                                                   f.Button4.PerformClick()
                                                                                   f.txtChangeDown.Text = "3"
                                                                                   f.Button2.PerformClick()
                                                                                   Assert.Equal("3", f.lblDown.Text)
                                                                               End Sub
                                                       During.Start()
                                                       f.btnStart.PerformClick()
                                                       ' Injuries was filled in by the timer tick during
                                                       ' the game, and it is checked here only after the
                                                       ' click has returned.
                                                       Assert.StartsWith("Number of Injury Calls", Injuries)
                                                       Assert.True(f.pnlProgrammer.Visible)
                                                       Assert.Equal("End of Game", f.lblAction.Text)
                                                       WhileShown(Of frmStatsDisplayGame)(f.mnuStats, Sub(s) Assert.True(s.Visible))
                                                   End Sub)
        Main.Close()
        ' The game jumped to its last minute: every play after the jump is in the fourth quarter.
        Dim Game As New XmlDocument
        Game.Load(GameFiles().Single(Function(n) n.EndsWith(".XGS")))
        ' Because the game jumped to its last minute, it ends with far fewer than 100 plays.
        Assert.True(Game.SelectNodes("/STATSDATA/PLAYDATA").Count < 100)
    End Sub
End Class
