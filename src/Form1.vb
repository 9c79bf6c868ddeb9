Option Strict Off
Option Explicit On
''' <summary>
''' The main window: picks the season folder and the league, opens the random-access files that
''' the screens read through their *Num, *Len, *File and *LastRecord globals, and opens each screen.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form
    ' Team record numbers behind the entries of cboTeam.
    Private TeamRecords As New List(Of Integer)
    ' League record numbers behind the entries of cboLeague; a league with no name is not set up.
    Private LeagueRecords As New List(Of Integer)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboSeasonFolder.Items.Clear()
        For Each Folder As String In IO.Directory.GetDirectories(Application.StartupPath & "\Data")
            cboSeasonFolder.Items.Add(IO.Path.GetFileName(Folder))
        Next
        If cboSeasonFolder.Items.Count > 0 Then cboSeasonFolder.SelectedIndex = cboSeasonFolder.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Opens one random-access file by FreeFile and returns its number; the number of whole records
    ''' comes back in LastRecord.
    ''' </summary>
    Private Function OpenRandom(ByVal FileName As String, ByVal RecordLen As Integer, ByRef LastRecord As Integer) As Integer
        Dim Num As Integer = FreeFile()
        FileOpen(Num, FileName, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, RecordLen)
        LastRecord = CInt(LOF(Num) \ RecordLen)
        Return Num
    End Function

    Private Sub cboSeasonFolder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSeasonFolder.SelectedIndexChanged
        Dim Last As Integer
        FileClose()
        ' The screens cut the season out of the last four characters before the closing backslash.
        FilePath = Application.StartupPath & "\Data\" & cboSeasonFolder.Text & "\"
        LeagueLen = Len(League)
        LeagueFile = FilePath & "LEAGUE.DAT"
        LeagueNum = OpenRandom(LeagueFile, LeagueLen, LeagueLastRecord)
        PlayerLen = Len(Player)
        PlayerFile = FilePath & "PLAYERS.DAT"
        PlayerNum = OpenRandom(PlayerFile, PlayerLen, PlayerLastRecord)
        ' The screens build on the Player record in memory; a plain read sizes its arrays.
        If PlayerLastRecord > 0 Then FileGet(PlayerNum, Player, 1)
        UpdateLen = Len(Updat)
        UpdateFile = FilePath & "UPDATE.DAT"
        UpdateNum = OpenRandom(UpdateFile, UpdateLen, Last)
        UpdateLastRecord = Last
        If UpdateLastRecord > 0 Then FileGet(UpdateNum, Updat, 1)
        SchedLen = Len(Sched)
        SchedFile = FilePath & "SCHEDULE.DAT"
        SchedNum = OpenRandom(SchedFile, SchedLen, Last)
        SchedLast = Last
        CoachLen = Len(Coach)
        CoachFile = FilePath & "COACH.DAT"
        CoachNum = OpenRandom(CoachFile, CoachLen, CoachLastRecord)
        PlayLen = Len(Pla)
        PlayFile = FilePath & "PLAYS.DAT"
        PlayNum = OpenRandom(PlayFile, PlayLen, PlayLastRecord)
        PlayByPlayLen = Len(PlaByPla)
        PlayByPlayFile = FilePath & "PBP.DAT"
        PlayByPlayNum = OpenRandom(PlayByPlayFile, PlayByPlayLen, Last)
        PlayByPlayLastRecord = Last
        ' The season's games by date, which the schedule play and the game options read.
        SchedNewLen = Len(SchedNew)
        SchedNewFile = FilePath & "SGAMESNEW.DAT"
        SchedNewNum = OpenRandom(SchedNewFile, SchedNewLen, Last)
        SchedNewLast = Last
        ' The games of the season are written into Games\.
        IO.Directory.CreateDirectory(FilePath & "Games")
        TeamNum = 0
        GameOptionNum = 0
        TeamStatsNum = 0
        StatsCompNum = 0
        cboLeague.Items.Clear()
        LeagueRecords.Clear()
        For x As Integer = 1 To LeagueLastRecord
            FileGet(LeagueNum, League, x)
            If League.LeagueName.Trim(" "c, Chr(0)) <> "" Then
                cboLeague.Items.Add(x & "  " & League.LeagueName.Trim)
                LeagueRecords.Add(x)
            End If
        Next
        If cboLeague.Items.Count > 0 Then cboLeague.SelectedIndex = 0
    End Sub

    Private Sub cboLeague_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLeague.SelectedIndexChanged
        Dim Last As Integer
        LeagueCurrentRecord = LeagueRecords(cboLeague.SelectedIndex)
        FileGet(LeagueNum, League, LeagueCurrentRecord)
        txtLeagueName.Text = League.LeagueName.Trim
        txtSeason.Text = League.Season.Trim
        txtWebAddress.Text = League.WebAddress.Trim
        ' Each league has its own team file of 56 records and its own game options file.
        If TeamNum <> 0 Then FileClose(TeamNum)
        If GameOptionNum <> 0 Then FileClose(GameOptionNum)
        If TeamStatsNum <> 0 Then FileClose(TeamStatsNum)
        If StatsCompNum <> 0 Then FileClose(StatsCompNum)
        TeamLen = Len(Team)
        TeamFile = FilePath & "TEAM" & LeagueCurrentRecord & ".DAT"
        TeamNum = OpenRandom(TeamFile, TeamLen, TeamLastRecord)
        GameOptionLen = Len(GameOption)
        GameOptionFile = FilePath & "GAMEOPTS" & LeagueCurrentRecord & ".DAT"
        GameOptionNum = OpenRandom(GameOptionFile, GameOptionLen, Last)
        GameOptionLast = Last
        ' The league's team and player stats, which the league exchange reads and rebuilds.
        TeamStatsLen = Len(TeamStats)
        TeamStatsFile = FilePath & "TEAMSTATS" & LeagueCurrentRecord & ".DAT"
        TeamStatsNum = OpenRandom(TeamStatsFile, TeamStatsLen, Last)
        TeamStatsLast = Last
        StatsCompLen = Len(StatsComp)
        StatsCompFile = FilePath & "PLAYERSTATS" & LeagueCurrentRecord & ".DAT"
        StatsCompNum = OpenRandom(StatsCompFile, StatsCompLen, Last)
        StatsCompLast = Last
        cboTeam.Items.Clear()
        cboVisitor.Items.Clear()
        cboHome.Items.Clear()
        TeamRecords.Clear()
        For x As Integer = 1 To TeamLastRecord
            FileGet(TeamNum, Team, x)
            If Team.TeamName.Trim <> "" Then
                cboTeam.Items.Add(Team.TeamName.Trim)
                cboVisitor.Items.Add(Team.TeamName.Trim)
                cboHome.Items.Add(Team.TeamName.Trim)
                TeamRecords.Add(x)
            End If
        Next
        If cboTeam.Items.Count > 0 Then cboTeam.SelectedIndex = 0
        If cboTeam.Items.Count > 1 Then
            cboVisitor.SelectedIndex = 0
            cboHome.SelectedIndex = 1
        End If
    End Sub

    Private Sub cboTeam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeam.SelectedIndexChanged
        TeamCurrentRecord = TeamRecords(cboTeam.SelectedIndex)
        FileGet(TeamNum, Team, TeamCurrentRecord)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        FileGet(LeagueNum, League, LeagueCurrentRecord)
        League.LeagueName = txtLeagueName.Text
        League.Season = txtSeason.Text
        League.WebAddress = txtWebAddress.Text
        FilePut(LeagueNum, League, LeagueCurrentRecord)
        cboLeague.Items(cboLeague.SelectedIndex) = LeagueCurrentRecord & "  " & League.LeagueName.Trim
    End Sub

    ''' <summary>
    ''' Shows a screen modally, then reads the current league and team back, since the screens
    ''' may have written them.
    ''' </summary>
    Private Sub ShowScreen(ByVal Screen As Form)
        Screen.ShowDialog()
        Screen.Dispose()
        FileGet(LeagueNum, League, LeagueCurrentRecord)
        FileGet(TeamNum, Team, TeamCurrentRecord)
    End Sub

    Private Sub mnuSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalary.Click
        ShowScreen(New frmSalary)
    End Sub

    Private Sub mnuSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSchedule.Click
        ShowScreen(New frmSchedule)
    End Sub

    Private Sub mnuRestPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestPlayers.Click
        ShowScreen(New frmRestPlayers)
    End Sub

    Private Sub mnuCoachOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCoachOld.Click
        ShowScreen(New frmCoachOld1)
    End Sub

    Private Sub mnuPlayByPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlayByPlay.Click
        ShowScreen(New frmPlayByPlay)
    End Sub

    Private Sub mnuPlayEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlayEditor.Click
        ShowScreen(New frmPlayEditor)
    End Sub

    Private Sub mnuNameImporter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNameImporter.Click
        ShowScreen(New frmNameImporter)
    End Sub

    Private Sub mnuDraft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDraft.Click
        ShowScreen(New frmDraft)
    End Sub

    Private Sub mnuPlatoons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlatoons.Click
        ShowScreen(New frmPlatoons)
    End Sub

    ''' <summary>
    ''' The visitor and home team picked here play one game, both coached by the computer.
    ''' </summary>
    Private Sub mnuPlayGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlayGame.Click
        PlayGame("AUTO")
    End Sub

    ''' <summary>
    ''' Every game marked to be played up to the play-through date is played in a row.
    ''' </summary>
    Private Sub mnuPlaySchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlaySchedule.Click
        PlayGame("SCHEDULE")
    End Sub

    ''' <summary>
    ''' The current team's game options, kept and handed on to other teams without a game.
    ''' </summary>
    Private Sub mnuGameOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameOptions.Click
        TypeOfGame = ""
        VisitTeam = TeamRecords(cboVisitor.SelectedIndex)
        HomeTeam = TeamCurrentRecord
        ShowScreen(New frmGameOptions)
    End Sub

    ''' <summary>
    ''' Lets the user choose a game file in the season's Games\ folder for the screens that read it.
    ''' </summary>
    Private Function PickGameFile() As Boolean
        Dim Pick As New OpenFileDialog
        Pick.InitialDirectory = FilePath & "Games"
        Pick.Filter = "Game files|*.XGS;*.XGM"
        If Pick.ShowDialog() <> DialogResult.OK Then Return False
        StatsFile = Pick.FileName
        Return True
    End Function

    Private Sub mnuGameStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameStats.Click
        If PickGameFile() Then ShowScreen(New frmStatsDisplayGame)
    End Sub

    ''' <summary>
    ''' A played game's platoons; the game file holds the visitor as team 1 and the home team as 2.
    ''' </summary>
    Private Sub mnuGamePlatoons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGamePlatoons.Click
        If Not PickGameFile() Then Exit Sub
        TypeOfGame = "AUTO"
        TeamCurrentRecord = If(MsgBox("Set the visitor's platoons? (No sets the home team's.)", MsgBoxStyle.YesNo) = MsgBoxResult.Yes, 1, 2)
        Dim Screen As New frmPlatoonsGame
        Screen.ShowDialog()
        Screen.Dispose()
        ' Team 1 or 2 of the game file is no league team: back to the team picked here.
        cboTeam_SelectedIndexChanged(cboTeam, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Shows the game screen, whose options dialog starts from the home team's options; the
    ''' schedule then takes its teams from the season's games.
    ''' </summary>
    Private Sub PlayGame(ByVal GameType As String)
        VisitTeam = TeamRecords(cboVisitor.SelectedIndex)
        HomeTeam = TeamRecords(cboHome.SelectedIndex)
        TypeOfGame = GameType
        ShowScreen(New frmFBFast)
        ' The game screen leaves team 1 or 2 of the game current: back to the team picked here.
        cboTeam_SelectedIndexChanged(cboTeam, EventArgs.Empty)
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FileClose()
    End Sub
End Class
