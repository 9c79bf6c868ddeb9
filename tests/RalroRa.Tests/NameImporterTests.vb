Option Strict Off
Option Explicit On
''' <summary>
''' The name importer, opened from Form1's menu, on the shipped short CSV ROOKIES.CSV
''' (uniform, last, first, position, birth year, team).
''' </summary>
<Collection("Forms")>
Public Class NameImporterTests
    <Fact>
    Public Sub TransfersTheCheckedRowsAsNewPlayersAndTheSeasonIntoTheLeagues()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmNameImporter)(Main.mnuNameImporter, Sub(f)
                                                                 ' All six column boxes are ticked, so each of the
                                                                 ' six CSV columns is read.
                                                                 For Each Box As CheckBox In {f.chkUniform, f.chkLastName, f.chkFirstName, f.chkPosition, f.chkBirth, f.chkNFL}
                                                                     Box.Checked = True
                                                                 Next
                                                                 ' The season comes first, since the ages are counted from it.
                                                                 f.txtSeason.Text = ""
                                                                 ' Opening the file with an empty season gives the
                                                                 ' message that is checked first after Form1 closes.
                                                                 f.mnuOpenCSVShort.PerformClick()
                                                                 f.txtSeason.Text = "2008"
                                                                 ' OpenName is the file name that the open dialog
                                                                 ' returns here.
                                                                 OpenName = "ROOKIES.CSV"
                                                                 ' Opening the file again starts afresh.
                                                                 f.mnuOpenCSVShort.PerformClick()
                                                                 f.mnuOpenCSVShort.PerformClick()
                                                                 ' After two opens the list still has three rows, not
                                                                 ' six.
                                                                 Assert.Equal(3, f.List1.Items.Count)
                                                                 f.mnuSelectAll.PerformClick()
                                                                 Assert.Equal(3, f.List1.CheckedItems.Count)
                                                                 f.mnuSelectNone.PerformClick()
                                                                 f.List1.SetItemChecked(0, True)
                                                                 f.List1.SetItemChecked(2, True)
                                                                 ' Rows 0 and 2 are appended after the 228 shipped
                                                                 ' players, as records 229 and 230.
                                                                 f.mnuTransfer.PerformClick()
                                                             End Sub)
        Main.Close()
        Assert.Equal("Input the season into the season text box.", MessageTexts(0))
        Dim Allen As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, 229)
        Dim Carver As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, 230)
        ' The age of 23 is counted from the 2008 season, and new players get the status "A".
        Assert.Equal({"Allen", "Chris", "QB", "23", "CHI", "A"}, {Allen.LastName.Trim, Allen.FirstName.Trim, Allen.Position1.Trim, Allen.Age.Trim, Allen.NFLTeam.Trim, Allen.League1Status})
        Assert.Equal("Carver", Carver.LastName.Trim)
        ' Two new records after 228 shipped ones give 230 records of 6030 bytes each.
        Assert.Equal(230 * 6030, New IO.FileInfo(PlayerFile.Replace("\\", "/")).Length)
        ' The season typed into the importer is written into all five league records.
        Assert.All({1, 2, 3, 4, 5}, Sub(r) Assert.Equal("2008", ReadRecord(Of LeagueInfo)(LeagueFile, r).Season))
    End Sub

    <Fact>
    Public Sub KeepsTheRowsInStepWithLongNamesAndColumnsLeftOut()
        Dim Main As Form1 = StartForm1()
        ' NAMES.CSV is written into the data folder, with five columns per row.
        Dim Names As String = IO.Path.Combine(IO.Path.GetFullPath(FilePath.Replace("\", "/")), "NAMES.CSV")
        ' No birth year column, and a last name longer than the list's column.
        IO.File.WriteAllText(Names, "12,Allen,Chris,QB,CHI" & vbCrLf & "33,Brooksworthington-Smythe,Derek,RB,DET" & vbCrLf)
        WhileShown(Of frmNameImporter)(Main.mnuNameImporter, Sub(f)
                                                                 For Each Box As CheckBox In {f.chkUniform, f.chkLastName, f.chkFirstName, f.chkPosition, f.chkNFL}
                                                                     Box.Checked = True
                                                                 Next
                                                                 ' With the birth box unticked before the file is
                                                                 ' opened, each row is read as five columns and stays
                                                                 ' in step.
                                                                 f.chkBirth.Checked = False
                                                                 OpenName = Names
                                                                 f.mnuOpenCSVShort.PerformClick()
                                                                 Assert.Equal(2, f.List1.Items.Count)
                                                                 ' Checking a row checks it in the columns read; a box ticked now reads nothing.
                                                                 f.List1.SelectedIndex = 1
                                                                 f.List1.SetItemChecked(1, True)
                                                                 ' Checking row 1 of List1 checks the same row in
                                                                 ' List4 too.
                                                                 Assert.True(f.List4.GetItemChecked(1))
                                                                 ' Ticking the birth box after the file is read adds
                                                                 ' no data, so Age stays empty.
                                                                 f.chkBirth.Checked = True
                                                                 f.mnuSelectAll.PerformClick()
                                                                 f.mnuTransfer.PerformClick()
                                                             End Sub)
        Main.Close()
        Assert.DoesNotContain(MessageTexts, Function(m) m.StartsWith("The CSV file"))
        Dim Brooks As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, 230)
        ' The last name is cut to its first 20 characters. Age is trimmed of spaces and null
        ' characters, so an unset field reads "".
        Assert.Equal({"Brooksworthington-Sm", "RB", "DET", ""}, {Brooks.LastName.Trim, Brooks.Position1.Trim, Brooks.NFLTeam.Trim, Brooks.Age.Trim(" "c, ChrW(0))})
    End Sub

    <Fact>
    Public Sub ImportsAUniversalStatsFileAddingUnknownPlayersUnderTheirOwnIds()
        Dim Main As Form1 = StartForm1()
        ' The player in slot 1 of team 1 is the row that the import must update instead of adding.
        Dim Quarterback As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, ReadRecord(Of NTeamInfo)(TeamFile, 1).Players(1))
        Dim Stats As String = IO.Path.Combine(IO.Path.GetFullPath(FilePath.Replace("\", "/")), "QB.CSV")
        ' The last row is a new player of the same name as the one before.
        IO.File.WriteAllText(Stats, "LAST,FIRST,TEAM,G,GS" & vbCrLf & Quarterback.LastName.Trim & "," & Quarterback.FirstName.Trim & ",CHI,15,14" & vbCrLf & "Lee,Al,CHI,16,12" & vbCrLf & "Lee,Al,DET,3,0" & vbCrLf)
        WhileShown(Of frmNameImporter)(Main.mnuNameImporter, Sub(f)
                                                                 f.txtGames.Text = "16"
                                                                 OpenName = Stats
                                                                 f.mnuOpenCSVUniversal.PerformClick()
                                                                 ' The box is ticked after the file is opened and
                                                                 ' before Import is clicked.
                                                                 f.chkAddNewPlayers.Checked = True
                                                                 f.tbBtnImport.PerformClick()
                                                             End Sub)
        Main.Close()
        Dim Updated As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, ReadRecord(Of NTeamInfo)(TeamFile, 1).Players(1))
        Assert.Equal({15S, 14S}, {Updated.GeneralStats(1), Updated.GeneralStats(2)})
        ' Two new players of one name get IDs told apart by NameSetup's counter.
        Dim First As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, 229)
        Dim Second As PlayerInfo2 = ReadRecord(Of PlayerInfo2)(PlayerFile, 230)
        Assert.Equal({"Lee", "Lee"}, {First.LastName.Trim, Second.LastName.Trim})
        ' Both new players are Al Lee, and the last three digits of the ID keep them apart.
        Assert.Equal({"LEEAL000", "LEEAL001"}, {First.RetroID.Trim, Second.RetroID.Trim})
    End Sub
End Class
