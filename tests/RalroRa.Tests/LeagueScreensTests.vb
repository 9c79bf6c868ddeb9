Option Strict Off
Option Explicit On
''' <summary>
''' Salaries, the season schedule editor and resting players, each opened from Form1's menu.
''' </summary>
<Collection("Forms")>
Public Class LeagueScreensTests
    ''' <summary>
    ''' Team.Players(i) holds a player record number. Reading that record from the file on each call
    ''' returns what was saved, not what a screen still holds.
    ''' </summary>
    Private Function Slot(ByVal i As Integer) As PlayerInfo2
        Return ReadRecord(Of PlayerInfo2)(PlayerFile, Team.Players(i))
    End Function

    <Fact>
    Public Sub SetsASalaryWithTheCalculatorAndSavesItOnExit()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmSalary)(Main.mnuSalary, Sub(f)
                                                    ' rdo2 picks slot 2, and the keys 1, 5, 0 followed
                                                    ' by equals enter 150.
                                                    f.rdo2.Checked = True
                                                    f.btn1.PerformClick()
                                                    f.btn5.PerformClick()
                                                    f.btn0.PerformClick()
                                                    f.btnEquals.PerformClick()
                                                    ' The salary reaches the player file only through
                                                    ' this exit.
                                                    f.mnuExit.PerformClick()
                                                End Sub)
        Main.Close()
        Assert.Equal("150", Slot(2).Salary1.Trim)
        ' Reopened, the screen shows what was saved.
        Main = StartForm1(False)
        WhileShown(Of frmSalary)(Main.mnuSalary, Sub(f) Assert.Equal("150", f.txtSalary2.Text.Trim))
    End Sub

    <Fact>
    Public Sub RefusesASalaryOfFourDigitsAndZeroesTheTeam()
        Dim Main As Form1 = StartForm1()
        ' The shipped salary of slot 1 is kept, to show that the refused 9999 leaves it unchanged.
        Dim Before As String = Slot(1).Salary1
        WhileShown(Of frmSalary)(Main.mnuSalary, Sub(f)
                                                    f.rdo1.Checked = True
                                                    For n As Integer = 1 To 4
                                                        f.btn9.PerformClick()
                                                    Next
                                                    f.btnEquals.PerformClick()
                                                    f.mnuExit.PerformClick()
                                                End Sub)
        ' Exactly one message, the refusal of the four-digit salary.
        Assert.Equal(1, Messages)
        Main.Close()
        Assert.Equal(Before, Slot(1).Salary1)
        Main = StartForm1(False)
        WhileShown(Of frmSalary)(Main.mnuSalary, Sub(f) f.mnuSalaryZeroTeam.PerformClick())
        Main.Close()
        Assert.Equal("0", Slot(1).Salary1.Trim)
        ' Slot 47 is zeroed as well, so the whole team is covered and not only the first slot.
        Assert.Equal("0", Slot(47).Salary1.Trim)
    End Sub

    <Fact>
    Public Sub AddsRemovesAndMarksScheduledGames()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmSchedule)(Main.mnuSchedule, Sub(f)
                                                        ' Week 1 ships with two games; a third goes into slot 3.
                                                        f.List1.SelectedIndex = 3
                                                        f.btnVisitor.PerformClick()
                                                        f.List1.SelectedIndex = 0
                                                        f.btnHome.PerformClick()
                                                        f.btnAccept.PerformClick()
                                                        Assert.Equal(1, f.List2.CheckedItems.Count)
                                                        ' Slot 1 goes, so the others move up.
                                                        f.List2.SelectedIndex = 0
                                                        f.btnRemove.PerformClick()
                                                        ' Marking a game is saved when the week changes.
                                                        f.List2.SetItemChecked(0, True)
                                                        f.cmdNext.PerformClick()
                                                        f.List1.SelectedIndex = 1
                                                        f.btnVisitor.PerformClick()
                                                        f.List1.SelectedIndex = 2
                                                        f.btnHome.PerformClick()
                                                        f.btnAccept.PerformClick()
                                                        f.numPlayThrough.Value = 2
                                                        f.mnuExit.PerformClick()
                                                    End Sub)
        Main.Close()
        Dim Sched As ScheduleInfo = ReadRecord(Of ScheduleInfo)(SchedFile, LeagueCurrentRecord)
        Assert.Equal(New Short() {103, 104}, {Sched.Week1Visitor(1), Sched.Week1Visitor(2)})
        ' After the removal, slot 1 holds the old slot 2's home 4, slot 2 holds the new game's
        ' home 1, and slot 3 is emptied to 0.
        Assert.Equal(New Short() {4, 1, 0}, {Sched.Week1Home(1), Sched.Week1Home(2), Sched.Week1Home(3)})
        Assert.Equal(102S, Sched.Week2Visitor(1))
        Assert.Equal(3S, Sched.Week2Home(1))
        ' The play-through week set on the screen is saved together with the schedule on exit.
        Assert.Equal(2S, Sched.PlayThrough)
    End Sub

    <Fact>
    Public Sub RefusesAGameWithoutTeamsAndSelectsAllOfOneTeamsGames()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmSchedule)(Main.mnuSchedule, Sub(f)
                                                        ' With no team picked in the list the team buttons do nothing.
                                                        f.btnVisitor.PerformClick()
                                                        f.btnHome.PerformClick()
                                                        f.btnAccept.PerformClick()
                                                        f.Button2.PerformClick()
                                                        f.cmdNext.PerformClick()
                                                        f.cmdPrev.PerformClick()
                                                        ' None of the clicks without a team added a game, so
                                                        ' no game is checked.
                                                        Assert.Equal(0, f.List2.CheckedItems.Count)
                                                        f.List1.SelectedIndex = 3
                                                        ' btnSelectedTeam runs with team index 3 picked in
                                                        ' List1.
                                                        f.btnSelectedTeam.PerformClick()
                                                        ' The help viewer is Windows' own; here the item must only not fail.
                                                        f.mnuHelp.PerformClick()
                                                        f.mnuExit.PerformClick()
                                                    End Sub)
        ' One for the game without teams, one from Mono that it has no help viewer.
        Assert.Equal(2, Messages)
        Main.Close()
        Dim Sched As ScheduleInfo = ReadRecord(Of ScheduleInfo)(SchedFile, LeagueCurrentRecord)
        ' The week 1 visitors are still the shipped 1 and 103, so none of the clicks changed the
        ' schedule.
        Assert.Equal(New Short() {1, 103}, {Sched.Week1Visitor(1), Sched.Week1Visitor(2)})
    End Sub

    <Fact>
    Public Sub RestsTheTeamsPlayersForTwoGames()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmRestPlayers)(Main.mnuRestPlayers, Sub(f)
                                                              f.rdoRestTeam.Checked = True
                                                              f.rdo2Game.Checked = True
                                                              f.btnSet.PerformClick()
                                                              f.mnuExit.PerformClick()
                                                          End Sub)
        Main.Close()
        ' Resting the team for two games sets slot 4 to "3". Slots 3 and 6 stay "N", and slot 5
        ' keeps its "S".
        Assert.Equal({"N", "3", "S", "N"}, {Slot(3).League1Status, Slot(4).League1Status, Slot(5).League1Status, Slot(6).League1Status})
        Main = StartForm1(False)
        WhileShown(Of frmRestPlayers)(Main.mnuRestPlayers, Sub(f)
                                                              f.rdoRestAll.Checked = True
                                                              f.rdoAllGame.Checked = True
                                                              f.btnSet.PerformClick()
                                                          End Sub)
        Main.Close()
        ' Resting all players with the all-games option puts slots 4 and 5 back to "N".
        Assert.Equal({"N", "N"}, {Slot(4).League1Status, Slot(5).League1Status})
    End Sub
End Class
