Option Strict Off
Option Explicit On
''' <summary>
''' Sharing the Forms collection with the other screen test classes makes xUnit run these tests one
''' after another instead of in parallel with them.
''' </summary>
<Collection("Forms")>
Public Class Form1Tests
    <Fact>
    Public Sub OpensEachScreenFromItsMenuOnTheShippedData()
        Dim Main As Form1 = StartForm1()
        ' Mid takes the four characters that end one before the path's last character, so a data
        ' folder path such as "data\2007\" (length 10) yields characters 6 to 9, "2007".
        Assert.Equal("2007", Mid(FilePath, Len(FilePath) - 4, 4))
        Assert.Equal("Classic", Main.txtLeagueName.Text)
        ' The download site is host:port, as the screens put http:// in front of it.
        Assert.Equal("localhost:8080", Main.txtWebAddress.Text.Trim)
        ' Team record 1 is the Bears, which is why the draft screen below names them as the
        ' current team.
        Assert.Equal(1, TeamCurrentRecord)
        ' Each check receives the screen of the given type that the menu item opened, and runs
        ' while that screen is still shown.
        WhileShown(Of frmSalary)(Main.mnuSalary, Sub(f) Assert.True(f.Visible))
        WhileShown(Of frmSchedule)(Main.mnuSchedule, Sub(f) Assert.Equal(56, f.List1.Items.Count))
        WhileShown(Of frmRestPlayers)(Main.mnuRestPlayers, Sub(f) Assert.True(f.Visible))
        WhileShown(Of frmCoachOld1)(Main.mnuCoachOld, Sub(f) Assert.True(f.Visible))
        WhileShown(Of frmPlayByPlay)(Main.mnuPlayByPlay, Sub(f) Assert.True(f.Visible))
        WhileShown(Of frmPlayEditor)(Main.mnuPlayEditor, Sub(f) Assert.True(f.Visible))
        WhileShown(Of frmNameImporter)(Main.mnuNameImporter, Sub(f) Assert.True(f.Visible))
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f) Assert.Equal("Bears", f.lblCurrentTeam.Text))
        Main.Close()
    End Sub

    <Fact>
    Public Sub SavesTheLeaguesSeasonAndDownloadSite()
        Dim Main As Form1 = StartForm1()
        Main.txtSeason.Text = "2008"
        Main.txtWebAddress.Text = "127.0.0.1:8080"
        Main.btnSave.PerformClick()
        Main.Close()
        ' The record is read back only after Form1 has closed, so the check covers what reached
        ' the league file, not what the text boxes still hold.
        Dim League As LeagueInfo = ReadRecord(Of LeagueInfo)(LeagueFile, 1)
        Assert.Equal("2008", League.Season)
        ' Only the web address is trimmed, because the stored field can carry trailing padding
        ' after the text.
        Assert.Equal("127.0.0.1:8080", League.WebAddress.Trim)
    End Sub
End Class
