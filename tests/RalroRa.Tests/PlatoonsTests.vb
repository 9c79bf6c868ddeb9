Option Strict Off
Option Explicit On
Imports System.Linq
''' <summary>
''' The platoons screen, opened from Form1's menu. Team 1 ships with its roster in slot order:
''' slots 1-3 QB, 4-7 RB, 8-13 WR, 14-16 TE, 17-25 OL, 26-32 DL, 33-38 LB, 39-45 DB, 46 K, 47 P.
''' </summary>
<Collection("Forms")>
Public Class PlatoonsTests
    ''' <summary>
    ''' Each call reads record 1 of TeamFile again through ReadRecord, so it returns what the
    ''' screens have written up to that moment rather than a copy taken earlier; the slot layout in
    ''' the class summary describes this team's Players array.
    ''' </summary>
    Private Function Bears() As NTeamInfo
        Return ReadRecord(Of NTeamInfo)(TeamFile, 1)
    End Function

    ' A real double-click on a row of the list, sent through the display as the user's mouse: it
    ' is moved onto the row first, then clicked twice.
    Private Sub DoubleClick(ByVal List As ListBox, ByVal Row As Integer)
        ' The row is scrolled to the top first, because GetItemRectangle works in the list's
        ' client coordinates and a row scrolled out of view would give a point outside the list.
        List.TopIndex = Row
        Dim Bounds As Drawing.Rectangle = List.GetItemRectangle(Row)
        ' The point is 10 pixels in from the row's left edge and at its vertical middle, turned
        ' into screen coordinates because xdotool works on the whole display; with integer
        ' division a row 13 pixels high is hit 6 pixels down.
        Dim At As Drawing.Point = List.PointToScreen(New Drawing.Point(Bounds.X + 10, Bounds.Y + Bounds.Height \ 2))
        ' The pointer is moved first, then button 1 is clicked twice 100 ms apart so the two
        ' clicks arrive as one double-click on the row under the pointer.
        For Each Action As String In {"mousemove " & At.X & " " & At.Y, "click --repeat 2 --delay 100 1"}
            ' xdotool runs as a separate process and needs a display to send to; WaitForExit makes
            ' each command finish before the form is pumped.
            Diagnostics.Process.Start("xdotool", Action).WaitForExit()
            ' For half a second after each command the message loop is pumped on this thread, so
            ' the form receives and handles the sent input before the next step; blocking here
            ' instead would leave the events queued and unhandled.
            Dim Until As Date = Now.AddSeconds(0.5)
            Do While Now < Until
                Application.DoEvents()
            Loop
        Next
    End Sub

    ''' <summary>
    ''' Works one offense package by hand and checks the team record on disk afterwards. List row i
    ''' holds roster slot i+1, so row 3 is Roster(4), row 19 is Roster(20), row 46 is Roster(47).
    ''' </summary>
    <Fact>
    Public Sub PutsPlayersIntoSlotsAndRefusesIneligibleOnes()
        ' StartForm1 lays fresh data and zeroes Messages, so the count asserted below covers only
        ' this test's boxes.
        Dim Main As Form1 = StartForm1()
        ' Taken before the screen opens, so Roster(slot) is the expected player number for each
        ' slot whatever the screen later writes.
        Dim Roster() As Short = Bears().Players
        ' WhileShown clicks the menu item, runs the lambda on the frmPlatoons once it is shown and
        ' past Load, closes it, and rethrows any exception from inside, including a failed Assert.
        WhileShown(Of frmPlatoons)(Main.mnuPlatoons, Sub(f)
                                                        Assert.Equal("Not Hired", f.lblCoach.Text)
                                                        ' Emptying Pro Set zeroes every OPackage1 slot, so
                                                        ' each nonzero value asserted later was put there by
                                                        ' this test.
                                                        f.btnOffProSet.PerformClick()
                                                        f.mnuEmptyThisPlatoon.PerformClick()
                                                        f.List1.SelectedIndex = 0
                                                        ' Row 0 is slot 1, the first quarterback, entered
                                                        ' into platoon slot 0.
                                                        f.btnEnter0.PerformClick()
                                                        ' A back twice on one platoon, and a punter at centre, are refused.
                                                        f.List1.SelectedIndex = 3
                                                        ' Row 3 is slot 4, a running back; this first entry
                                                        ' into slot 4 is kept, and the same player entered
                                                        ' again into slot 5 is refused, leaving OPackage1(5)
                                                        ' at 0.
                                                        f.btnEnter4.PerformClick()
                                                        f.List1.SelectedIndex = 3
                                                        f.btnEnter5.PerformClick()
                                                        ' Row 46 is slot 47, the punter; refusing him into
                                                        ' slot 8 gives the second of the two message boxes.
                                                        f.List1.SelectedIndex = 46
                                                        f.btnEnter8.PerformClick()
                                                        ' A guard by drag and drop, a receiver by double-click into the first open slot.
                                                        f.List1.SelectedIndex = 19
                                                        ' The dropped text names slot 20 and the selection
                                                        ' is row 19, which is the same player, so
                                                        ' OPackage1(7) must end as Roster(20) whichever of
                                                        ' the two the drop handler reads.
                                                        Dim Drop As New DataObject(DataFormats.Text, " 20")
                                                        ' Raise invokes the label's protected OnDragDrop
                                                        ' through reflection, so no real drag takes place.
                                                        Raise(f.lblPlatoon7, "OnDragDrop", New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                                                        ' Row 7 is slot 8, a receiver; with slots 0, 4 and 7
                                                        ' filled, the first open slot is 1, so OPackage1(1)
                                                        ' becomes Roster(8).
                                                        DoubleClick(f.List1, 7)
                                                        ' Forward the QB to the other offense packages, then take him off this one.
                                                        f.btnForward.PerformClick()
                                                        ' A double-click on the slot's label clears it in
                                                        ' this package only, so OPackage1(0) ends at 0 while
                                                        ' the other four keep Roster(1).
                                                        Raise(f.lblPlatoon0, "OnDoubleClick")
                                                        f.btnDef434.PerformClick()
                                                        f.mnuEmptyThisPlatoon.PerformClick()
                                                        f.btnDef434.PerformClick()
                                                        ' Row 28 is slot 29, a defensive lineman, entered
                                                        ' into slot 0 of the 4-3 package, which is
                                                        ' DPackage2.
                                                        f.List1.SelectedIndex = 28
                                                        f.btnEnter0.PerformClick()
                                                        ' Index 2 is stored as InitialOffense 2 in the team
                                                        ' record.
                                                        f.cboOffense.SelectedIndex = 2
                                                        ' The combo box index counts from 0 and team numbers
                                                        ' from 1, so index 1 shows team 2.
                                                        f.cboSwitch.SelectedIndex = 1
                                                        Assert.Equal("2", f.lblCurrentTeamNumber.Text)
                                                    End Sub)
        ' The team record is read only after Form1 has closed, so it holds what the screen wrote.
        Main.Close()
        ' Exactly the two refusals showed a box; the Dismisser timer counts every message box it
        ' answers.
        Assert.Equal(2, Messages)
        Dim Team As NTeamInfo = Bears()
        ' Traces the steps above: slot 0 cleared, slot 1 the double-clicked receiver, slot 4 the
        ' running back, slot 5 the refused duplicate, slot 7 the dropped guard.
        Assert.Equal({0S, Roster(8), Roster(4), 0S, Roster(20)}, {Team.OPackage1(0), Team.OPackage1(1), Team.OPackage1(4), Team.OPackage1(5), Team.OPackage1(7)})
        Assert.Equal({Roster(1), Roster(1), Roster(1), Roster(1)}, {Team.OPackage2(0), Team.OPackage3(0), Team.OPackage4(0), Team.OPackage5(0)})
        Assert.Equal(Roster(29), Team.DPackage2(0))
        Assert.Equal(2S, Team.InitialOffense)
    End Sub

    ''' <summary>
    ''' Each Check button gives one message box: two while Pro Set is empty, and two after Auto Fill
    ''' has filled it.
    ''' </summary>
    <Fact>
    Public Sub AutoFillsPlatoonsAndSubsAndChecksThem()
        Dim Main As Form1 = StartForm1()
        ' Set inside the nested player screen and read after all screens have closed.
        Dim Card As String = ""
        WhileShown(Of frmPlatoons)(Main.mnuPlatoons, Sub(f)
                                                        f.btnOffProSet.PerformClick()
                                                        f.mnuEmptyThisPlatoon.PerformClick()
                                                        ' Checking the emptied package gives the first
                                                        ' message, the incomplete-platoon text.
                                                        f.btnCheck.PerformClick()
                                                        f.btnCheckAll.PerformClick()
                                                        ' Auto Fill fills the platoons and Auto Fill Subs
                                                        ' fills the backups, which the OBackups assertion
                                                        ' below relies on.
                                                        f.btnAutoFill.PerformClick()
                                                        f.btnAutoFillSubs.PerformClick()
                                                        f.btnCheck.PerformClick()
                                                        f.btnCheckAll.PerformClick()
                                                        f.List1.SelectedIndex = 0
                                                        ' A nested WhileShown works the player card opened
                                                        ' from this screen while frmPlatoons stays open.
                                                        WhileShown(Of frmDisplayPlayer)(f.btnDisplay, Sub(d) Card = d.txtCard.Text)
                                                    End Sub)
        Main.Close()
        Assert.Equal("The Pro Set platoon is incomplete.", MessageTexts(0))
        ' Check All finds the Bears' emptied slot; the other three teams ship filled.
        Assert.StartsWith("0 on Pro Set will create errors unless repaired on Bears", MessageTexts(1))
        ' Once filled, Check All has nothing more to report.
        Assert.Equal("All critical platoons appear to be filled in correctly.  This team is ready to play football!", MessageTexts.Last())
        ' Check All leaves the current team for Display.
        Assert.Contains("QB", Card)
        ' Four Check clicks, four messages.
        Assert.Equal(4, Messages)
        Dim Team As NTeamInfo = Bears()
        ' For each of the five key packages, no slot may stay 0, and every player placed must be
        ' on the team's own roster.
        For Each Package() As Short In {Team.OPackage1, Team.OPackage5, Team.DPackage1, Team.KOPackage, Team.FieldGoal}
            Assert.DoesNotContain(0S, Package)
            Assert.All(Package, Sub(p) Assert.Contains(p, Team.Players))
        Next
        Assert.NotEqual(0S, Team.OBackups(0))
    End Sub

    <Fact>
    Public Sub OpensEachPackageOfEachTeam()
        Dim Main As Form1 = StartForm1()
        Dim Ratings As New List(Of String)
        WhileShown(Of frmPlatoons)(Main.mnuPlatoons, Sub(f)
                                                        ' The four indices of the switch box are the four
                                                        ' teams of the shipped league.
                                                        For Team As Integer = 0 To 3
                                                            f.cboSwitch.SelectedIndex = Team
                                                            ' All eighteen package buttons are clicked for each
                                                            ' team; an exception in any of them ends the test
                                                            ' through WhileShown.
                                                            For Each Package As Button In {f.btnOffProSet, f.btnOffShort, f.btnOffLong, f.btnPro4WR, f.btnOffAce, f.btnDef344, f.btnDef434, f.btnDef524, f.btnDef425, f.btnDef416,
                                                                                           f.btnKORet, f.btnDefPTRet, f.btnKOCov, f.btnPTCov, f.btnFG, f.btnOffSubs, f.btnDefSubs, f.btnSpecSubs}
                                                                Package.PerformClick()
                                                            Next
                                                            ' Kick-off Returns is clicked last so the total box
                                                            ' holds that package's rating; Val reads its leading
                                                            ' number.
                                                            f.btnKORet.PerformClick()
                                                            Ratings.Add(f.txtKORetTotal.Text)
                                                        Next
                                                    End Sub)
        Main.Close()
        ' A return rating is 77 give or take four for each spread of the league's returns.
        Assert.All(Ratings, Sub(r) Assert.InRange(Val(r), 73, 81))
    End Sub

    <Fact>
    Public Sub ShowsAndEditsAPlayerAndHiresAndFiresTheCoach()
        Dim Main As Form1 = StartForm1()
        ' The quarterback's player number is also his record number in PlayerFile, which is read
        ' back after Form1 closes.
        Dim Quarterback As Short = Bears().Players(1)
        WhileShown(Of frmPlatoons)(Main.mnuPlatoons, Sub(f)
                                                        ' Display with nothing selected gives the test's
                                                        ' only message box.
                                                        f.List1.SelectedIndex = -1
                                                        f.btnDisplay.PerformClick()
                                                        f.List1.SelectedIndex = 0
                                                        WhileShown(Of frmDisplayPlayer)(f.btnDisplay, Sub(d) Assert.Contains("QB", d.txtCard.Text))
                                                        f.List1.SelectedIndex = 0
                                                        ' The age is saved through the editor and checked on
                                                        ' disk after Form1 closes.
                                                        WhileShown(Of frmPlayerEditor)(f.btnEdit, Sub(d)
                                                                                                     d.txtAge.Text = "31"
                                                                                                     d.btnSave.PerformClick()
                                                                                                 End Sub)
                                                        ' The coach dialog is opened from the Fire button
                                                        ' even though no coach is hired; hiring the first
                                                        ' listed coach updates both the label and the team
                                                        ' record.
                                                        WhileShown(Of frmCoach)(f.btnFireCoach, Sub(c)
                                                                                                   c.lstCoaches.SelectedIndex = 0
                                                                                                   c.btnHire.PerformClick()
                                                                                               End Sub)
                                                        Assert.Equal("Halas.XCO", f.lblCoach.Text)
                                                        ' The record's Coach field is fixed length, so it is
                                                        ' trimmed before comparison.
                                                        Assert.Equal("Halas.XCO", Bears().Coach.Trim)
                                                        WhileShown(Of frmCoach)(f.btnFireCoach, Sub(c) c.btnFire.PerformClick())
                                                        Assert.Equal("Not Hired", f.lblCoach.Text)
                                                    End Sub)
        Main.Close()
        ' Exactly one box for the whole test: the Display with no selection.
        Assert.Equal({"Select a player, first."}, MessageTexts)
        Assert.Equal("31", ReadRecord(Of PlayerInfo2)(PlayerFile, Quarterback).Age)
    End Sub

    <Fact>
    Public Sub ExportsAndImportsTheTeamAndTheLeagueAndReadsStarters()
        Dim Main As Form1 = StartForm1()
        Dim Filled As NTeamInfo
        Dim Roster() As Short = Bears().Players
        ' FilePath uses backslashes, which are replaced so the path resolves where the separator
        ' is a slash.
        Dim Starters As String = IO.Path.GetFullPath(FilePath.Replace("\", "/") & "STARTERS.CSV")
        ' Builds the "Last,First,CHI," start of a CSV line for the player in a given slot.
        Dim Name = Function(Slot As Integer) As String
                       Dim P As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, Roster(Slot))
                       Return P.LastName.Trim & "," & P.FirstName.Trim & ",CHI,"
                   End Function
        ' Three starters: slot 2 at QB, slot 17 (a lineman) at LT and slot 40 (a back) at FS,
        ' below a header line.
        IO.File.WriteAllText(Starters, "Last,First,Team,Pos Start" & vbCrLf & Name(2) & "QB" & vbCrLf & Name(17) & "LT" & vbCrLf & Name(40) & "FS" & vbCrLf)
        WhileShown(Of frmPlatoons)(Main.mnuPlatoons, Sub(f)
                                                        f.btnAutoFill.PerformClick()
                                                        ' A snapshot of the filled team, used to compare
                                                        ' each import against.
                                                        Filled = Bears()
                                                        ' One team as .PLT: export, empty, import.
                                                        f.mnuExportTeam.PerformClick()
                                                        f.mnuEmptyAllPlatoons.PerformClick()
                                                        Assert.All(Bears().OPackage1, Sub(p) Assert.Equal(0S, p))
                                                        ' A bare name is placed in the season folder by the
                                                        ' dialog handler, because SaveFolder is still
                                                        ' Nothing here.
                                                        OpenName = "PLAT_CHILG 1.PLT"
                                                        f.mnuImportTeam.PerformClick()
                                                        Assert.Equal(Filled.OPackage1, Bears().OPackage1)
                                                        ' The whole league as .XPL, with a fired coach: export twice, change, import.
                                                        WhileShown(Of frmCoach)(f.btnFireCoach, Sub(c) c.btnFire.PerformClick())
                                                        ' The first export goes to the season folder;
                                                        ' SaveFolder then points at a new empty temporary
                                                        ' folder, so the second export and the import below
                                                        ' use only files written in this test.
                                                        f.mnuExportAll.PerformClick()
                                                        SaveFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
                                                        f.mnuExportAll.PerformClick()
                                                        f.mnuEmptyAllPlatoons.PerformClick()
                                                        ' A rooted path is typed into the open dialog
                                                        ' unchanged.
                                                        OpenName = IO.Path.Combine(SaveFolder, "LEAGUE1_2007_Classic.XPL")
                                                        f.mnuImportAll.PerformClick()
                                                        Assert.Equal(Filled.DPackage1, Bears().DPackage1)
                                                        Assert.Equal(Filled.Players, Bears().Players)
                                                        ' Starters from a CSV file.
                                                        OpenName = Starters
                                                        f.mnuImportStartersCSV.PerformClick()
                                                    End Sub)
        Main.Close()
        ' OPackage1(0) must be Roster(2), the CSV's QB; OPackage1(6) Roster(17), the LT; and
        ' DPackage2(10) Roster(40), the FS.
        Dim Team As NTeamInfo = Bears()
        ' Fewer than four linebackers: the defense starters go to the 4-3 (DPackage2).
        Assert.Equal({Roster(2), Roster(17), Roster(40)}, {Team.OPackage1(0), Team.OPackage1(6), Team.DPackage2(10)})
    End Sub

    <Fact>
    Public Sub ExportsForTheWebAndImportsFromTheWebServer()
        ' The fix-file host has no fixes for this season.
        IO.File.WriteAllText(IO.Path.Combine(Site(), "Downloads", "FixFile2007.XML"), "<FIXFILE><YEAR>2007</YEAR></FIXFILE>")
        ' The web address is set to the local server and saved, and Site has pointed http_proxy at
        ' that server, so the program's downloads come from Site().
        Dim Main As Form1 = StartForm1()
        Main.txtWebAddress.Text = SiteAddress()
        Main.btnSave.PerformClick()
        Dim Filled As NTeamInfo
        WhileShown(Of frmPlatoons)(Main.mnuPlatoons, Sub(f)
                                                        ' Auto Fill gives a filled team whose snapshot the
                                                        ' web import must bring back.
                                                        f.btnAutoFill.PerformClick()
                                                        Filled = Bears()
                                                        f.mnuExportXMLPlatoons.PerformClick()
                                                        ' The file the export dialog saved is copied into
                                                        ' the served folder under the name the web import
                                                        ' fetches, overwriting any copy left by an earlier
                                                        ' test.
                                                        IO.File.Copy(IO.Path.GetFullPath(f.SaveFileDialog1.FileName), IO.Path.Combine(Site(), "XMLLeagueFix2007Classic.XML"), True)
                                                        ' Emptying all platoons first means only the web
                                                        ' import can refill them.
                                                        f.mnuEmptyAllPlatoons.PerformClick()
                                                        f.mnuImportWeb.PerformClick()
                                                    End Sub)
        Main.Close()
        ' Contains is used rather than Equal, because other boxes may show during the import.
        Assert.Contains("No fixes have been documented for this season.", MessageTexts)
        Assert.Equal(Filled.OPackage1, Bears().OPackage1)
        Assert.Equal(Filled.Players, Bears().Players)
    End Sub

    <Fact>
    Public Sub WritesTextReportsAndNoneWhenCancelled()
        Dim Main As Form1 = StartForm1()
        ' Reports are written to the season folder, and the test reads them there.
        Dim Folder As String = FilePath.Replace("\", "/")
        ' The default file names carry the initials of the team record read last, so the reports
        ' are found by their prefix.
        Dim Report = Function(Prefix As String) IO.File.ReadAllText(IO.Directory.GetFiles(Folder, Prefix & "*.TXT").Single)
        Dim Numbers As String = ""
        WhileShown(Of frmPlatoons)(Main.mnuPlatoons, Sub(f)
                                                        f.btnAutoFill.PerformClick()
                                                        ' The quarterback's name is longer than his report column.
                                                        f.List1.SelectedIndex = 0
                                                        ' A first and last name longer than the report's
                                                        ' name column, so the report must still hold the
                                                        ' whole name.
                                                        WhileShown(Of frmPlayerEditor)(f.btnEdit, Sub(d)
                                                                                                     d.txtFirstName.Text = "Bartholomew"
                                                                                                     d.txtLastName.Text = "Montgomeryshire"
                                                                                                     d.btnSave.PerformClick()
                                                                                                 End Sub)
                                                        ' With Cancel, the dialog handler closes every save
                                                        ' dialog unaccepted, so none of the four menu items
                                                        ' may leave a .TXT file.
                                                        Answer = DialogResult.Cancel
                                                        For Each Item As MenuItem In {f.mnuTextPlatoonsNumbers, f.mnuTextPlatoonsPositions, f.mnuTextRosterTeam, f.mnuTextRosterAll}
                                                            Item.PerformClick()
                                                        Next
                                                        Assert.Empty(IO.Directory.GetFiles(Folder, "*.TXT"))
                                                        ' Yes accepts the save dialogs again.
                                                        Answer = DialogResult.Yes
                                                        f.mnuTextPlatoonsNumbers.PerformClick()
                                                        Numbers = Report("PLAT")
                                                        ' Deleted so the positions report below is the only
                                                        ' PLAT file left.
                                                        IO.File.Delete(IO.Directory.GetFiles(Folder, "PLAT*.TXT").Single)
                                                        f.mnuTextPlatoonsPositions.PerformClick()
                                                        ' The all-teams roster report, whose text must
                                                        ' include another team's name.
                                                        f.mnuTextRosterAll.PerformClick()
                                                        f.mnuHelp.PerformClick()
                                                    End Sub)
        Main.Close()
        Assert.StartsWith("Bears 07 Platoons", Numbers)
        Assert.Contains("Bartholomew Montgomeryshire", Numbers)
        ' The positions report, read by the same prefix, must differ from the numbers report.
        Assert.NotEqual(Numbers, Report("PLAT"))
        Assert.Contains("Lions", IO.File.ReadAllText(Folder & "ROST1ALL.TXT"))
    End Sub
End Class
