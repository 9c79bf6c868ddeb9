Option Strict Off
Option Explicit On
Imports System.Linq
''' <summary>
''' The roster and draft screen, opened from Form1's menu.
''' </summary>
<Collection("Forms")>
Public Class DraftTests
    ''' <summary>
    ''' The tests read "A" in League1Status as a free agent and "N" as a signed player.
    ''' </summary>
    Private Function Status(ByVal Record As Integer) As String
        Return ReadRecord(Of PlayerInfo2)(PlayerFile, Record).League1Status
    End Function

    Private Function TeamRecord(ByVal Record As Integer) As NTeamInfo
        Return ReadRecord(Of NTeamInfo)(TeamFile, Record)
    End Function

    ''' <summary>
    ''' Scans every player record from 1 to PlayerLastRecord. With these files, 40 of the 228
    ''' players stay free agents once every player with a pro team is placed.
    ''' </summary>
    Private Function FreeAgents() As List(Of Integer)
        Return Enumerable.Range(1, PlayerLastRecord).Where(Function(r) Status(r) = "A").ToList()
    End Function

    <Fact>
    Public Sub BrowsesThePoolByPositionLetterAndSearchAndSwitchesTeam()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  ' Every row must contain " QB " with its spaces.
                                                  ' This matches the position column, not any name
                                                  ' that merely contains QB.
                                                  f.combo2.SelectedIndex = f.combo2.Items.IndexOf("QB")
                                                  Assert.True(f.List1.Items.Count > 3)
                                                  Assert.All(f.List1.Items.Cast(Of Object), Sub(Row) Assert.Contains(" QB ", Row.ToString))
                                                  f.combo2.SelectedIndex = 0
                                                  f.btnM.PerformClick()
                                                  ' The "-►" marker is removed before the first letter
                                                  ' is checked, so a marked row still has to start
                                                  ' with M.
                                                  Assert.StartsWith("M", f.List1.Items(0).ToString.Replace("-►", ""))
                                                  f.txtSearch.Text = "Linked"
                                                  f.cmdSearch.PerformClick()
                                                  ' The search lists the "Linked, Card" row first and
                                                  ' fills the top-five list with exactly five rows.
                                                  Assert.StartsWith("Linked, Card", f.List1.Items(0).ToString)
                                                  Assert.Equal(5, f.lstTop5.Items.Count)
                                                  f.cboSwitch.SelectedIndex = 1
                                                  ' Switch index 1 is the Lions, the second team.
                                                  Assert.Equal("Lions", f.lblCurrentTeam.Text)
                                              End Sub)
    End Sub

    <Fact>
    Public Sub DraftsByHandWithTheLinkedCardAndRefusesASignedPlayer()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  f.txtSearch.Text = "Linked"
                                                  f.cmdSearch.PerformClick()
                                                  f.List1.SelectedIndex = 0
                                                  ' Adding the first Linked card brings the second
                                                  ' card along, which shows one message box.
                                                  f.cmdAdd.PerformClick()
                                                  ' A player already signed is refused.
                                                  f.List1.SelectedIndex = 0
                                                  ' The same row is now a signed player, so the add is
                                                  ' refused with a second box. Hence Messages is 2.
                                                  f.cmdAdd.PerformClick()
                                              End Sub)
        Main.Close()
        Dim Cards = Enumerable.Range(1, PlayerLastRecord).Where(Function(r) ReadRecord(Of PlayerInfo2)(PlayerFile, r).LastName.Trim = "Linked").ToList()
        Assert.Equal({"N", "N"}, Cards.Select(Function(r) Status(r)))
        ' Worked count: the 47 players the Bears start with, plus the two Linked cards, give 49
        ' filled slots.
        Assert.Equal(49, TeamRecord(1).Players.Count(Function(p) p <> 0))
        Assert.True(Cards.All(Function(r) TeamRecord(1).Players.Contains(CShort(r))))
        ' One box that the second card comes too, one that he is not available.
        Assert.Equal(2, Messages)
    End Sub

    <Fact>
    Public Sub AutoDraftsAndRandomDraftsTheFreeAgents()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f) f.cmdAutoDraft.PerformClick())
        Main.Close()
        ' The auto draft must leave fewer than 40 free agents. The random draft after it must
        ' leave none.
        Dim Left As Integer = FreeAgents().Count
        Assert.True(Left < 40)
        Main = StartForm1(False)
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f) f.mnuRandomDraft.PerformClick())
        Main.Close()
        Assert.Empty(FreeAgents())
        ' 228 is every player record, so the four rosters together hold the whole file after the
        ' random draft.
        Assert.Equal(228, Enumerable.Range(1, 4).Sum(Function(t) TeamRecord(t).Players.Count(Function(p) p <> 0)))
    End Sub

    <Fact>
    Public Sub ReleasesAndTradesPlayersThenPlacesThemOnTheirProTeams()
        Dim Main As Form1 = StartForm1()
        ' First is the player in team 1's first slot, the row List2 shows at index 0.
        Dim First As Short = TeamRecord(1).Players(1)
        ' After a release the roster is kept in record order, so the lowest record is traded.
        Dim Second As Short = TeamRecord(1).Players.Where(Function(p) p <> 0 And p <> First).Min()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  f.List2.SelectedIndex = 0
                                                  ' Removing index 0 releases First. After the roster
                                                  ' is re-sorted, index 0 is Second, which is traded
                                                  ' to team 2.
                                                  f.cmdRemove.PerformClick()
                                                  f.List2.SelectedIndex = 0
                                                  f.cmdTrade.PerformClick()
                                                  f.cboTrade.SelectedIndex = 1
                                              End Sub)
        Main.Close()
        Assert.Equal("A", Status(First))
        Assert.DoesNotContain(First, TeamRecord(1).Players)
        Assert.Contains(Second, TeamRecord(2).Players)
        ' Worked count: 47 − 1 released − 1 traded leaves 45.
        Assert.Equal(45, TeamRecord(1).Players.Count(Function(p) p <> 0))
        Main = StartForm1(False)
        ' Release all empties team 1 only. The league-wide release that follows empties all four
        ' rosters and the list.
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f) f.mnuReleaseAllPlayers.PerformClick())
        Main.Close()
        Assert.All(TeamRecord(1).Players, Sub(p) Assert.Equal(0S, p))
        Main = StartForm1(False)
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  f.mnuReleaseAllPlayersLeague.PerformClick()
                                                  Assert.Equal(0, f.ListBox2.Items.Count)
                                              End Sub)
        Main.Close()
        Assert.Equal(228, FreeAgents().Count)
        ' The league's rosters are empty too, so no player can be drafted twice.
        Assert.All(Enumerable.Range(1, 4), Sub(t) Assert.All(TeamRecord(t).Players, Sub(p) Assert.Equal(0S, p)))
        Main = StartForm1(False)
        ' Button2 is expected to put every player back on his pro team. That leaves the 40 players
        ' with none free, and 47 on the Bears again.
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f) f.Button2.PerformClick())
        Main.Close()
        ' Every player with a pro team is back on it; the free agents have none.
        Assert.Equal(40, FreeAgents().Count)
        Assert.Equal(47, TeamRecord(1).Players.Count(Function(p) p <> 0))
    End Sub

    <Fact>
    Public Sub SavesTeamSettingsAndHelmet()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  f.txtStadium.Text = "Wrigley"
                                                  f.txtTeamInitials.Text = "CHB"
                                                  f.cboTurf.SelectedIndex = 1
                                                  f.cboWind.SelectedIndex = 2
                                                  ' Team settings are saved by btnSave before the
                                                  ' helmet form opens.
                                                  f.btnSave.PerformClick()
                                                  WhileShown(Of frmHelmet)(f.Button1, Sub(h)
                                                                                          ' The helmet is picked by its exact file name, and
                                                                                          ' the label must show it once OK is pressed.
                                                                                          h.lstHelmets.SelectedIndex = h.lstHelmets.FindStringExact("helmet3.bmp")
                                                                                          h.btnOK.PerformClick()
                                                                                      End Sub)
                                                  Assert.Equal("helmet3.bmp", f.lblHelmet.Text)
                                              End Sub)
        Main.Close()
        Dim Bears As NTeamInfo = TeamRecord(1)
        ' TeamInitials is compared untrimmed, so it must come back as exactly those three letters.
        Assert.Equal({"Wrigley", "CHB", "helmet3.bmp"}, {Bears.Stadium.Trim, Bears.TeamInitials, Bears.Helmet.Trim})
        Assert.Equal({1S, 2S}, {Bears.Turf, Bears.Wind})
    End Sub

    <Fact>
    Public Sub ShowsThePlayerCardAndEditsThePlayer()
        Dim Main As Form1 = StartForm1()
        Dim First As Short = TeamRecord(1).Players(1)
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  ' The all-teams export leaves the current team to show.
                                                  f.mnuCSVRosterAll.PerformClick()
                                                  f.List2.SelectedIndex = 0
                                                  WhileShown(Of frmDisplayPlayer)(f.cmdDisplay, Sub(d) Assert.Contains(ReadRecord(Of PlayerInfo2)(PlayerFile, First).LastName.Trim, d.txtCard.Text))
                                                  f.List2.SelectedIndex = 0
                                                  WhileShown(Of frmPlayerEditor)(f.btnEdit, Sub(d)
                                                                                               d.txtLastName.Text = "Payton"
                                                               d.txtNickname.Text = ""
                                                                                               ' Row 0, cell 3 of the ratings grid is expected to
                                                                                               ' be saved as RatingA(3).
                                                                                               d.grdRatings.Rows(0).Cells(3).Value = 12
                                                                                               d.btnSave.PerformClick()
                                                                                           End Sub)
                                              End Sub)
        Main.Close()
        Dim P As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, First)
        Assert.Equal("Payton", P.LastName.Trim)
        ' A blank is written as the files hold it, in spaces.
        Assert.Equal(Space(20), P.Nickname)
        Assert.Equal(12S, P.RatingA(3))
    End Sub

    ' The jobs the printer (a PDF printer here) has been sent.
    Private Function PrintJobs() As Integer
        ' In CUPS, lpstat -o with -W all lists both finished and pending jobs, one per line. The
        ' line count therefore rises even for jobs already done.
        Dim Lpstat As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("lpstat", "-W all -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Jobs As String = Lpstat.StandardOutput.ReadToEnd()
        Lpstat.WaitForExit()
        Return Jobs.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
    End Function

    <Fact>
    Public Sub PreviewsAndPrintsRostersPlatoonsAndDepthChart()
        Dim Main As Form1 = StartForm1()
        Dim Jobs As Integer = PrintJobs()
        ' Counts the lines ending in " Roster" plus CRLF, one for each team roster heading in the
        ' text.
        Dim Rosters = Function(Text As String) Text.Split({" Roster" & vbCrLf}, StringSplitOptions.None).Length - 1
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  f.mnuPrintSetup.PerformClick()
                                                  ' An export before leaves nothing of its own in what is printed.
                                                  f.mnuTextRostersAll.PerformClick()
                                                  WhileShown(Of PrintPreviewDialog)(f.mnuPrintRosterPreview, Sub(p) Assert.True(p.Visible))
                                                  ' The team preview must replace the text the export
                                                  ' put in txt1, leaving exactly one roster.
                                                  Assert.Equal(1, Rosters(f.txt1.Text))
                                                  Assert.Contains("Bears Roster", f.txt1.Text)
                                                  WhileShown(Of PrintPreviewDialog)(f.mnuPrintRostersAllPreview, Sub(p) Assert.True(p.Visible))
                                                  Assert.Equal(4, Rosters(f.txt1.Text))
                                                  ' These go to the printer through the print dialog, after the previews too.
                                                  f.mnuPrintRosterGo.PerformClick()
                                                  f.mnuPrintRostersAllGo.PerformClick()
                                                  ' Printing after the previews must still leave the
                                                  ' four-team text in place.
                                                  Assert.Equal(4, Rosters(f.txt1.Text))
                                                  f.mnuPrintPlatoonsTeam.PerformClick()
                                                  f.mnuPrintDepthChart.PerformClick()
                                              End Sub)
        ' A failed print shows its message in a box.
        Assert.Equal(0, Messages)
        ' Four new jobs: roster, all rosters, platoons and depth chart. No message boxes shows
        ' that none of them failed.
        Assert.Equal(Jobs + 4, PrintJobs())
    End Sub


    Private Function Written(ByVal Name As String) As String
        ' Backslashes in FilePath become slashes so that the path opens on this file system.
        Return IO.File.ReadAllText(FilePath.Replace("\", "/") & Name)
    End Function

    <Fact>
    Public Sub ExportsTextCsvHtmlAndXmlFiles()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  ' A player with no position is listed once in the depth chart.
                                                  f.List2.SelectedIndex = 0
                                                  WhileShown(Of frmPlayerEditor)(f.btnEdit, Sub(d)
                                                                                               ' Blanking the first player's position makes him the
                                                                                               ' case checked by Assert.Single in the depth chart
                                                                                               ' below.
                                                                                               d.txtPosition1.Text = ""
                                                                                               d.btnSave.PerformClick()
                                                                                           End Sub)
                                                  For Each Item As MenuItem In {f.mnuTextRoster, f.mnuTextRostersAll, f.mnuTextRookiesAlphabetical, f.mnuTextRookiesPosition,
                                                                                f.mnuTextRookiesDraft, f.mnuTextRookiesDraftComma, f.mnuTextFileRookiesWRankings, f.mnuCSVRoster,
                                                                                f.mnuCSVRosterAll, f.mnuHTMLRosterTeam, f.mnuDepthChartTeam, f.mnuDepthChartAll,
                                                                                f.mnuHTMLAllPlayers, f.mnuHTMLRookies, f.mnuXMLRoster}
                                                      Item.PerformClick()
                                                  Next
                                              End Sub)
        Main.Close()
        Dim Roster As String = Written("ROST1CHI.TXT")
        Dim Bear As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, TeamRecord(1).Players(1))
        Assert.Contains(Bear.LastName, Roster)
        Assert.Contains("Lions Roster", Written("ROST1ALL.TXT"))
        ' 48 lines: the heading and 47 players; all rosters: four teams.
        Assert.Equal(48, Written("ROST1CHI.CSV").Trim.Split(vbLf).Length)
        Assert.Equal(4 * 48, Written("ROST1ALL.CSV").Trim.Split(vbLf).Length)
        Assert.Contains(Bear.LastName.Trim & " " & Bear.FirstName.Trim, Written("ROST1CHI.HTM"))
        Assert.Contains("<PLAYERDATA>", Written("ROST1CHI.XML"))
        Assert.Contains("Depth", Written("DPTH1CHI.HTM"))
        ' The regular expression matches his last-name cell followed by his first-name cell.
        ' Assert.Single requires exactly one such row.
        Assert.Single(Text.RegularExpressions.Regex.Matches(Written("DPTH1CHI.HTM"), ">" & Bear.LastName & "</td><td><font [^>]*>" & Bear.FirstName & "<"))
        ' The league depth chart covers four teams, so it must be longer than the Bears' own.
        Assert.True(Written("DPTH_LG_1.HTM").Length > Written("DPTH1CHI.HTM").Length)
        ' Every player of the file is listed, and the free agents as such.
        Assert.Equal(228 + 1, Written("PLAYERS1.HTM").Split({"<tr>"}, StringSplitOptions.None).Length - 1)
        ' Each of the 40 free agents is marked "Free Agent", and 20 rookie cells appear in the
        ' rookie page.
        Assert.Equal(40, Written("PLAYERS1.HTM").Split({"Free Agent"}, StringSplitOptions.None).Length - 1)
        Assert.Equal(20, Written("ROOKFA1.HTM").Split({"Rookie</td>"}, StringSplitOptions.None).Length - 1)
        ' Each rookie text export, by name, position, draft and the comma form, must list the
        ' Linked card.
        For Each Rookies As String In {"ROOKIE140.TXT", "ROOKPS1.TXT", "ROOKDR1.TXT", "ROOKDR1Comma.TXT"}
            Assert.Contains("Linked", Written(Rookies))
        Next
    End Sub

    <Fact>
    Public Sub WritesNoFileWhenTheSaveDialogIsCancelled()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  ' With Cancel as the dialogs' answer, the three
                                                  ' exports must leave no ROST* file in the folder.
                                                  Answer = DialogResult.Cancel
                                                  f.mnuTextRoster.PerformClick()
                                                  f.mnuHTMLRosterAll.PerformClick()
                                                  f.mnuCSVRoster.PerformClick()
                                              End Sub)
        Main.Close()
        Assert.Empty(IO.Directory.GetFiles(FilePath.Replace("\", "/"), "ROST*"))
    End Sub

    <Fact>
    Public Sub ExportsAndImportsTheTeamsAsPlatoonAndXmlFiles()
        Dim Main As Form1 = StartForm1()
        ' The Bears' record numbers are read before any change, for the final compare.
        Dim Bears() As Short = TeamRecord(1).Players
        Dim Saved As New Dictionary(Of String, String)
        Dim Release = Sub(f As frmDraft)
                          f.mnuReleaseAllPlayers.PerformClick()
                          ' Releasing the Bears adds their 47 players to the 40 free agents
                          ' already there.
                          Assert.Equal(47, FreeAgents().Count - 40)
                      End Sub
        Dim Import = Sub(f As frmDraft, Item As MenuItem, Name As String)
                         Release(f)
                         f.OpenFileDialog1.FileName = Saved(Name)
                         Item.PerformClick()
                         ' Importing must sign all 47 again, bringing the free agents back to 40.
                         Assert.Equal(40, FreeAgents().Count)
                     End Sub
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  f.mnuExportTeamsPLT.PerformClick()
                                                  Saved("PLT") = IO.Path.GetFullPath(f.SaveFileDialog1.FileName)
                                                  f.mnuExportTeamsXML.PerformClick()
                                                  Saved("XPL") = IO.Path.GetFullPath(f.SaveFileDialog1.FileName)
                                                  ' The export is closed once done, for other programs to take.
                                                  IO.File.Open(Saved("PLT"), IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
                                                  ' A Bears player traded to the Lions since goes back to the Bears alone.
                                                  f.List2.SelectedIndex = 0
                                                  ' The Bears' first player is traded to the Lions.
                                                  ' The platoon import must then return him to the
                                                  ' Bears without leaving a copy on the Lions, keeping
                                                  ' the free agents at 40.
                                                  f.cmdTrade.PerformClick()
                                                  f.cboTrade.SelectedIndex = 1
                                                  f.OpenFileDialog1.FileName = Saved("PLT")
                                                  f.mnuImportAllFromPlatoon.PerformClick()
                                                  Assert.Equal(40, FreeAgents().Count)
                                                  Import(f, f.mnuImportAllFromPlatoon, "PLT")
                                                  Import(f, f.mnuImportAllFromXML, "XPL")
                                                  ' Just this team, through the platoons screen's own file.
                                                  f.mnuExportRoster.PerformClick()
                                                  Release(f)
                                                  ' The name given here must match the platoon file
                                                  ' that the roster export just wrote for the Bears.
                                                  OpenName = "PLAT_CHILG 1.PLT"
                                                  f.mnuImportRoster.PerformClick()
                                              End Sub)
        Main.Close()
        ' Only the filled slots are compared, each sorted by record, because the imports may store
        ' the roster in another order.
        Assert.Equal(Bears.Where(Function(p) p <> 0).OrderBy(Function(p) p), TeamRecord(1).Players.Where(Function(p) p <> 0).OrderBy(Function(p) p))
    End Sub
End Class
