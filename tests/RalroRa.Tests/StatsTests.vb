Option Strict Off
Option Explicit On
Imports System.Linq
''' <summary>
''' A played game's stats reports and platoons, opened from Form1's Game menu on the game file the
''' program wrote.
''' </summary>
<Collection("Forms")>
Public Class StatsTests
    ' Plays the Lions at the Eagles from Form1 and returns the game file.
    Friend Shared Function PlayedGame(ByVal Main As Form1) As String
        ' PlayedGame picks the teams by list position, so the Lions and Eagles must stay at
        ' indexes 1 and 2 of the team lists.
        Main.cboVisitor.SelectedIndex = 1
        Main.cboHome.SelectedIndex = 2
        AnswerGameOptions(Sub(o) o.btnOK.PerformClick())
        WhileShown(Of frmFBFast)(Main.mnuPlayGame, Sub(f) f.btnStart.PerformClick())
        ' Single throws unless exactly one game file exists after the game is played, so each test
        ' must start with no game files left over.
        Return GameFiles().Single()
    End Function

    <Fact>
    Public Sub ShowsEachReportOfTheGame()
        Dim Main As Form1 = StartForm1()
        ' The played file's path goes into OpenName before any stats menu is clicked, and the
        ' later checks reload the file from the same variable.
        OpenName = PlayedGame(Main)
        Dim Reports As New Dictionary(Of String, String)
        WhileShown(Of frmStatsDisplayGame)(Main.mnuGameStats, Sub(s)
                                                                  ' Each click replaces the text in txtStats, so the
                                                                  ' text is copied right after each click; the key is
                                                                  ' the menu text with its "&" accelerator removed,
                                                                  ' and the checks below look reports up by those
                                                                  ' keys.
                                                                  For Each Item As MenuItem In {s.mnuGameReport, s.mnuTeamStats, s.mnuPassing, s.mnuRushing, s.mnuReceiving, s.mnuKicking, s.mnuPunting, s.mnuReturns, s.mnuInjuries, s.mnuPlayCalls, s.mnuDownDistance, s.mnuMatchupsOffense, s.mnuMatchupsDefense, s.mnuResultNumbers, s.mnuStacks}
                                                                      Item.PerformClick()
                                                                      Reports(Item.Text.Replace("&", "")) = s.txtStats.Text
                                                                  Next
                                                                  ' The log is shown in its own text box, txtStats2,
                                                                  ' so it is read from there rather than from
                                                                  ' txtStats.
                                                                  s.mnuStatsLog.PerformClick()
                                                                  Reports("Log") = s.txtStats2.Text
                                                              End Sub)
        Main.Close()
        ' The scoring table adds the quarters up to each team's total, and each report names both
        ' teams or lists the game's numbers.
        For Each Team As String In {"Lions", "Eagles"}
            ' The line for each team is found by its name and a space, and the first 30
            ' characters, the name column, are cut before the numbers are split; for example 7 3 0
            ' 14 0 24 gives six numbers, where 7+3+0+14+0 equals the final 24. CInt throws if any
            ' text is left after the cut.
            Dim Row() As Integer = Reports("Game Report").Split({vbCrLf}, StringSplitOptions.None).First(Function(l) l.StartsWith(Team & " ")).Substring(30).Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(n) CInt(n)).ToArray()
            Assert.Equal(6, Row.Length)
            Assert.Equal(Row.Take(5).Sum(), Row(5))
        Next
        ' The keys "Offense" and "Defense" come from the two matchup menus.
        For Each Report As String In {"Passing", "Rushing", "Receiving", "Kicking", "Punting", "Returns", "Injuries", "Offense", "Defense"}
            Assert.Contains("Lions", Reports(Report))
            Assert.Contains("Eagles", Reports(Report))
        Next
        Assert.Contains("Lions Play Call Breakdown", Reports("Play Calls"))
        Assert.Contains("1st Down (all distances)", Reports("Down Distance"))
        Assert.Contains("Matchup Wins", Reports("Stacks"))
        Assert.StartsWith("0...", Reports("Result Numbers"))
        Assert.True(Reports("Log").Length > 1000)
    End Sub

    <Fact>
    Public Sub WritesTheBoxScoreAndLogPages()
        Dim Main As Form1 = StartForm1()
        OpenName = PlayedGame(Main)
        ' A punt returned for a touchdown is scored to its returner.
        Dim Game As New Xml.XmlDocument
        Game.Load(OpenName)
        ' The first punt with a returner is picked; if the game has none, Punt is Nothing and the
        ' next line throws.
        Dim Punt As Xml.XmlNode = Game.SelectSingleNode("/STATSDATA/PLAYDATA[PLAYTYPE='U' and PTRETURNER > 0]")
        Punt.SelectSingleNode("FIRSTDOWN").InnerText = "TD"
        Punt.SelectSingleNode("TURNOVER").InnerText = ""
        ' The file is saved before the stats form opens, so the edited play is what the pages
        ' report.
        Game.Save(OpenName)
        Dim Page As String = IO.Path.Combine(Application.StartupPath, "tmp.htm")
        ' Deleting the old page makes the read below fail unless this click writes tmp.htm.
        If IO.File.Exists(Page) Then IO.File.Delete(Page)
        Dim Box As String = ""
        WhileShown(Of frmStatsDisplayGame)(Main.mnuGameStats, Sub(s)
                                                                  s.tbBtnBox.PerformClick()
                                                                  ' The box score is read before the log button runs,
                                                                  ' because both buttons write the same tmp.htm.
                                                                  Box = IO.File.ReadAllText(Page)
                                                                  s.tbBtnLog.PerformClick()
                                                              End Sub)
        Main.Close()
        ' Both pages name the teams in their title; the log is the later one.
        Assert.StartsWith("<html>", Box)
        Assert.Contains("<title>Lions ", Box)
        ' XPath positions start at 1, so the PTRETURNER value is used directly as the returner's
        ' PLAYER record.
        Dim Returner As Xml.XmlNode = Game.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Punt.SelectSingleNode("PTRETURNER").InnerText & "]")
        Assert.Contains(Returner.SelectSingleNode("FIRST_NAME").InnerText & "." & Returner.SelectSingleNode("LAST_NAME").InnerText & " " & Punt.SelectSingleNode("PTRETURNRESULT").InnerText & " Punt Return", Box)
        ' The file now holds what the log button wrote over the box score.
        Dim Log As String = IO.File.ReadAllText(Page)
        Assert.NotEqual(Box, Log)
        Assert.Contains("Eagles", Log)
    End Sub

    <Fact>
    Public Sub ChangesAGamesPlatoonWithinTheEligibilityRules()
        Dim Main As Form1 = StartForm1()
        OpenName = PlayedGame(Main)
        Dim Game As New Xml.XmlDocument
        Game.Load(OpenName)
        ' The visitor's players are records 1-100 of the game file, listed in that order.
        Dim Position = Function(n As Integer) Game.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & n & "]/POS1").InnerText.Trim
        ' The first slot of the visitor's first platoon holds a player record number, which Val
        ' turns into an Integer.
        Dim Starter As Integer = Val(Game.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLATOONS[1]/PLATOON[1]").InnerText)
        ' Backup is the first quarterback record other than the starter.
        Dim Backup As Integer = Enumerable.Range(1, 100).First(Function(n) Position(n) = "QB" And n <> Starter)
        Dim Corner As Integer = Enumerable.Range(1, 100).First(Function(n) Position(n) = "CB")
        Dim Info As New List(Of String)
        WhileShown(Of frmPlatoonsGame)(Main.mnuGamePlatoons, Sub(f)
                                                                 Assert.Equal("Lions", f.lblCurrentTeam.Text)
                                                                 f.cboPlatoons.SelectedIndex = 1
                                                                 ' List1 rows start at 0, so record n is at row n -
                                                                 ' 1.
                                                                 f.List1.SelectedIndex = Corner - 1
                                                                 f.btnForward0.PerformClick()
                                                                 Info.Add(f.lblInfo.Text)
                                                                 f.List1.SelectedIndex = Backup - 1
                                                                 f.btnForward0.PerformClick()
                                                                 Info.Add(f.lblInfo.Text)
                                                                 f.List1.SelectedIndex = Corner - 1
                                                                 ' The Display button is checked to open the player
                                                                 ' whose record is listed in the team's PLAYERS at
                                                                 ' the cornerback's position.
                                                                 WhileShown(Of frmDisplayPlayer)(f.btnDisplay, Sub(d) Assert.Equal(PlayerCurrentRecord, Val(Game.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLAYERS/PLAYERNUMBER[" & Corner & "]").InnerText)))
                                                             End Sub)
        Main.Close()
        Assert.Equal({"Player is not eligible to play this position.", "Making substitution"}, Info.ToArray())
        ' The file is reloaded to see what the platoon form saved: the refused cornerback left no
        ' trace, and the accepted backup now holds the starter's slot.
        Game.Load(OpenName)
        Assert.Equal(Backup.ToString, Game.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLATOONS[1]/PLATOON[1]").InnerText)
    End Sub
End Class
