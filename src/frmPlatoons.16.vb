' Menu handlers that move a team between the shared random-access team and player files and a
' one-record platoon file (*.PLT), and append blank player records. Import frees the team's
' current players for the active league and clears its roster. It then claims each player in the
' file who is still free, and copies packages only if every player was claimed. Export copies the
' team record into the platoon record and writes it as record 1. Both handlers share IEPlatoonNum:
' a nonzero value marks an open platoon file, which is closed before a new file number is taken.
Option Explicit On
#Region " -------- O B J E C T S -----------------------------------------------"
Imports System
Imports RalroRa.PlayerBritero2006
Imports RalroRa.TeamBritero
Imports RalroRa.IEPlatoonBritero
Imports RalroRa.GlobalBritero
Imports System.IO

#End Region ' -------------------------------------------------------------------
Partial Public Class frmPlatoons
  Inherits System.Windows.Forms.Form

#Region " -------- B U T T O N S -----------------------------------------------"
  ''' <summary>
  ''' Rosters have slots 1 to 100, where 0 marks an empty slot, and availability is tracked by each
  ''' player's LeagueNStatus for the current league, with "A" meaning free and "N" meaning taken.
  ''' The old roster is released before the new one is claimed. Because of that, a player on both
  ''' rosters becomes free first and is then claimed again without a conflict.
  ''' </summary>
  Private Sub mnuImportTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportTeam.Click
    Dim Count As Short
    Dim NotAvail As Short
    Dim PlayerSet As Short
    Dim newline As Long
    Dim players() As Integer
    ' A returned player file number is also stored, so FileClose takes an array holding it.
    OpenFileDialog1.Filter = "Platoon Files|*.PLT"
    OpenFileDialog1.InitialDirectory = FilePath
    Dim NewPfile As String
    If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

      NewPfile = OpenFileDialog1.FileName
      IEPlatoonBritero.IEPlatoonFile = NewPfile
      If IEPlatoonBritero.IEPlatoonNum <> 0 Then
        ReDim players(0)
        players(0) = IEPlatoonBritero.IEPlatoonNum
        FileClose(players)
      End If
      IEPlatoonBritero.IEPlatoonNum = FreeFile()
      IEPlatoonBritero.IEPlatoonLen = Len(IEPlatoon)
      ' Random-access mode with a record length equal to Len(IEPlatoon) means record 1 holds
      ' exactly one platoon structure.
      FileOpen(IEPlatoonBritero.IEPlatoonNum, IEPlatoonBritero.IEPlatoonFile, OpenMode.Random, OpenAccess.ReadWrite, , IEPlatoonBritero.IEPlatoonLen)
      FileGet(IEPlatoonBritero.IEPlatoonNum, IEPlatoon, 1)
      ' A mismatched league or team number only asks for confirmation, and answering No leaves
      ' without touching the team or player files.
      If IEPlatoon.League <> LeagueCurrentRecord Then
        newline = MsgBox("This file was made for team " & Trim(IEPlatoon.TeamName) & " in league " & Trim(IEPlatoon.League) & ". Do you still want to import?", MsgBoxStyle.YesNo, "Import doesn't match")
        If newline = vbNo Then Exit Sub
      End If
      If IEPlatoon.TeamNumber <> TeamCurrentRecord Then
        newline = MsgBox("This file was made for team " & Trim(IEPlatoon.TeamName) & " in league " & Trim(IEPlatoon.League) & ". Do you still want to import?", MsgBoxStyle.YesNo, "Import doesn't match")
        If newline = vbNo Then Exit Sub
      End If
      ' The team record is read again from disk, so the slots released below are the saved roster
      ' and not any unsaved edits on screen.
      FileGet(TeamNum, Team, TeamCurrentRecord)

      ' Every slot is set to zero, so the roster is empty before the imported players are placed.
      ' Each occupied slot's player is marked "A" for the current league only.
      For Count = 1 To 100
        If Team.Players(Count) = 0 Then
        Else

          FileGet(PlayerNum, Player, Team.Players(Count))
          ' A league number outside 1 to 5 matches no case, so the player is written back
          ' unchanged.
          Select Case LeagueCurrentRecord
            Case 1
              Player.League1Status = "A"
            Case 2
              Player.League2Status = "A"
            Case 3
              Player.League3Status = "A"
            Case 4
              Player.League4Status = "A"
            Case 5
              Player.League5Status = "A"
          End Select
          FilePut(PlayerNum, Player, Team.Players(Count))
        End If
        Team.Players(Count) = 0
      Next Count
      ' Writing the emptied team now keeps the team file consistent with the released players
      ' before any player is claimed.
      FilePut(TeamNum, Team, TeamCurrentRecord)
      FileGet(IEPlatoonBritero.IEPlatoonNum, IEPlatoonBritero.IEPlatoon, 1)
      ' Imported players keep their slot numbers from the file. Example: with LeagueCurrentRecord
      ' 2, a player whose League2Status is "A" is set to "N" and placed in the same slot. A player
      ' whose status is "N" is reported, and that slot stays 0.
      For Count = 1 To 100

        If IEPlatoon.Players(Count) = 0 Then
        Else
          PlayerSet = 0
          FileGet(PlayerNum, Player, IEPlatoon.Players(Count))
          ' For a league number outside 1 to 5, PlayerSet stays 0, so every listed player is
          ' reported as taken.
          Select Case LeagueCurrentRecord
            Case 1
              If Trim(Player.League1Status) = "A" Then
                PlayerSet = 1
                Player.League1Status = "N"
              End If
            Case 2
              If Trim(Player.League2Status) = "A" Then
                PlayerSet = 1
                Player.League2Status = "N"
              End If
            Case 3
              If Trim(Player.League3Status) = "A" Then
                PlayerSet = 1
                Player.League3Status = "N"
              End If
            Case 4
              If Trim(Player.League4Status) = "A" Then
                PlayerSet = 1
                Player.League4Status = "N"
              End If
            Case 5
              If Trim(Player.League5Status) = "A" Then
                PlayerSet = 1
                Player.League5Status = "N"
              End If
          End Select
          ' The player is written back even when not claimed, and in that case the record is
          ' unchanged.
          FilePut(PlayerNum, Player, IEPlatoon.Players(Count))
          If PlayerSet = 1 Then
            Team.Players(Count) = IEPlatoon.Players(Count)
          Else
            MsgBox("Player " & Player.LastName & " is already on another team.")
            NotAvail = 1

          End If
        End If
      Next Count
      ' If any player could not be claimed, the team keeps its existing packages and backups. The
      ' colors, stadium and weather fields below are copied either way.
      If NotAvail = 0 Then
        Team.InitialDefense = IEPlatoon.InitialDefense
        Team.InitialOffense = IEPlatoon.InitialOffense
        ' Each package and backup array is copied over indices 0 to 10.
        For Count = 0 To 10
          Team.OPackage1(Count) = IEPlatoon.OPackage1(Count)
          Team.OPackage2(Count) = IEPlatoon.OPackage2(Count)
          Team.OPackage3(Count) = IEPlatoon.OPackage3(Count)
          Team.OPackage4(Count) = IEPlatoon.OPackage4(Count)
          Team.OPackage5(Count) = IEPlatoon.OPackage5(Count)
          Team.DPackage1(Count) = IEPlatoon.DPackage1(Count)
          Team.DPackage2(Count) = IEPlatoon.DPackage2(Count)
          Team.DPackage3(Count) = IEPlatoon.DPackage3(Count)
          Team.DPackage4(Count) = IEPlatoon.DPackage4(Count)
          Team.DPackage5(Count) = IEPlatoon.DPackage5(Count)
          Team.KORetPackage(Count) = IEPlatoon.KORetPackage(Count)
          Team.PTRetPackage(Count) = IEPlatoon.PTRetPackage(Count)
          Team.KOPackage(Count) = IEPlatoon.KOPackage(Count)
          Team.PTPackage(Count) = IEPlatoon.PTPackage(Count)
          Team.FieldGoal(Count) = IEPlatoon.FieldGoal(Count)
          Team.OBackups(Count) = IEPlatoon.OBackups(Count)
          Team.DBackups(Count) = IEPlatoon.DBackups(Count)
          Team.SBackups(Count) = IEPlatoon.SBackups(Count)
        Next Count
      End If
      Team.NewKolor = IEPlatoon.NewKolor
      Team.NewKolor2 = IEPlatoon.NewKolor2
      Team.Stadium = IEPlatoon.Stadium
      Team.TeamInitials = IEPlatoon.TeamInitials
      Team.Hot = IEPlatoon.Hot
      Team.Cold = IEPlatoon.Cold
      Team.Precipitation = IEPlatoon.Precipitation
      Team.Wind = IEPlatoon.Wind
      Team.Turf = IEPlatoon.Turf
      Team.Kolor = IEPlatoon.Kolor
      Team.Kolor2 = IEPlatoon.Kolor2
      FilePut(TeamNum, Team, TeamCurrentRecord)
      ' Redisplays the saved team after the final write, so the form reflects the imported roster.
      ShowTeam(TeamCurrentRecord)
      MsgBox("Import Complete")
    End If
  End Sub

  ''' <summary>
  ''' The global Team structure is reloaded from the team file before copying, so only saved data is
  ''' exported.
  ''' </summary>
  Private Sub mnuExportTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportTeam.Click
    Dim Count As Short
    Dim players() As Integer
    'EXPORT INFORMATION TO PLAY FORMATION SCHEMES SAVE FILES
    'MAKE SURE YOU ARE NOT IN CLIPBOARDMAK BEFORE EXPORTING IT,BECAUSE YOU
    'WILL EXPORT THREE WRONG KINDS OF INFORMATION!
    'CALL SHOW TEAM HERE OR OTHER INFORMATION WILL GET EXPORTED!
    SaveFileDialog1.Filter = "Platoon Files|*.PLT"
    SaveFileDialog1.InitialDirectory = FilePath
    ' Str puts a leading space before a positive number. Initials "ABC" in league 3 therefore
    ' suggest the file name "PLAT_ABCLG 3.PLT".
    IEPlatoonBritero.IEPlatoonFile = "PLAT_" & Trim(Team.TeamInitials) & "LG" & Str(LeagueCurrentRecord) & ".PLT"
    SaveFileDialog1.FileName = IEPlatoonBritero.IEPlatoonFile
    Dim NewPfile As String
    If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      NewPfile = SaveFileDialog1.FileName
      IEPlatoonBritero.IEPlatoonFile = NewPfile

      If IEPlatoonBritero.IEPlatoonNum <> 0 Then
        ReDim players(0)
        players(0) = IEPlatoonBritero.IEPlatoonNum
        FileClose(players)
      End If
      IEPlatoonBritero.IEPlatoonNum = FreeFile()
      IEPlatoonBritero.IEPlatoonLen = Len(IEPlatoon)
      FileOpen(IEPlatoonBritero.IEPlatoonNum, IEPlatoonBritero.IEPlatoonFile, OpenMode.Random, OpenAccess.ReadWrite, , IEPlatoonBritero.IEPlatoonLen)
      ' Writing and then reading record 1 makes sure the chosen file holds a full-length record.
      ' The fields are then overwritten from the team.
      FilePut(IEPlatoonBritero.IEPlatoonNum, IEPlatoon, 1)

      FileGet(IEPlatoonBritero.IEPlatoonNum, IEPlatoonBritero.IEPlatoon, 1)
      FileGet(TeamNum, Team, TeamCurrentRecord)

      IEPlatoon.InitialDefense = Team.InitialDefense
      IEPlatoon.InitialOffense = Team.InitialOffense
      IEPlatoon.TeamName = Team.TeamName
      ' League and team numbers are stored so a later import can warn when the file is loaded
      ' elsewhere.
      IEPlatoon.League = LeagueCurrentRecord
      IEPlatoon.TeamNumber = TeamCurrentRecord
      For Count = 1 To 100
        IEPlatoon.Players(Count) = Team.Players(Count)
      Next Count
      For Count = 0 To 10
        IEPlatoon.OPackage1(Count) = Team.OPackage1(Count)
        IEPlatoon.OPackage2(Count) = Team.OPackage2(Count)
        IEPlatoon.OPackage3(Count) = Team.OPackage3(Count)
        IEPlatoon.OPackage4(Count) = Team.OPackage4(Count)
        IEPlatoon.OPackage5(Count) = Team.OPackage5(Count)
        IEPlatoon.DPackage1(Count) = Team.DPackage1(Count)
        IEPlatoon.DPackage2(Count) = Team.DPackage2(Count)
        IEPlatoon.DPackage3(Count) = Team.DPackage3(Count)
        IEPlatoon.DPackage4(Count) = Team.DPackage4(Count)
        IEPlatoon.DPackage5(Count) = Team.DPackage5(Count)
        IEPlatoon.KORetPackage(Count) = Team.KORetPackage(Count)
        IEPlatoon.PTRetPackage(Count) = Team.PTRetPackage(Count)
        IEPlatoon.KOPackage(Count) = Team.KOPackage(Count)
        IEPlatoon.PTPackage(Count) = Team.PTPackage(Count)
        IEPlatoon.FieldGoal(Count) = Team.FieldGoal(Count)
        IEPlatoon.OBackups(Count) = Team.OBackups(Count)
        IEPlatoon.DBackups(Count) = Team.DBackups(Count)
        IEPlatoon.SBackups(Count) = Team.SBackups(Count)
      Next Count
      IEPlatoon.NewKolor = Team.NewKolor
      IEPlatoon.NewKolor2 = Team.NewKolor2
      IEPlatoon.Stadium = Team.Stadium
      IEPlatoon.TeamInitials = Team.TeamInitials
      IEPlatoon.Hot = Team.Hot
      IEPlatoon.Cold = Team.Cold
      IEPlatoon.Precipitation = Team.Precipitation
      IEPlatoon.Wind = Team.Wind
      IEPlatoon.Turf = Team.Turf
      IEPlatoon.Kolor = Team.Kolor
      IEPlatoon.Kolor2 = Team.Kolor2
      FilePut(IEPlatoonBritero.IEPlatoonNum, IEPlatoon, 1)
      ' Closing the file and setting the number to 0 means the next import or export opens a fresh
      ' file number without closing this one again.
      FileClose(IEPlatoonBritero.IEPlatoonNum)
      IEPlatoonBritero.IEPlatoonNum = 0

      MsgBox("Export Complete")
    End If

  End Sub
  Private Sub mnuExportAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportAll.Click
    Cursor = Cursors.WaitCursor
    ' The wait cursor stays up for the whole ExportAll call because it runs on the UI thread.
    ExportAll(tbTxt, ProgressBar1, TextBox1, SaveFileDialog1)
    Cursor = Cursors.Default
  End Sub
  Private Sub cboSwitch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSwitch.SelectedIndexChanged
    ' The combo box index starts at 0 while team records start at 1, so index 0 selects team
    ' record 1.
    TeamCurrentRecord = cboSwitch.SelectedIndex + 1
    lblCurrentTeamNumber.Text = TeamCurrentRecord
    PosType = 99
    ShowTeam(TeamCurrentRecord)
    PlatOffPro()
  End Sub
  ''' <summary>
  ''' Appends one blank player after the current last record and makes it the current record. The
  ''' new player is marked "A" in all five leagues, so any team may claim it on import.
  ''' </summary>
  Public Sub CreateNewPlayer()
    Dim i As Short
    PlayerLastRecord = PlayerLastRecord + 1

    Player.FirstName = " "
    Player.LastName = " "
    Player.Nickname = " "
    Player.Position1 = " "
    Player.Position2 = " "
    Player.Position3 = " "
    Player.Age = " "
    Player.Injury = " "
    ' Rating arrays are cleared over indices 0 to 12.
    For i = 0 To 12
      Player.RatingA(i) = 0
      Player.RatingB(i) = 0
      Player.RatingC(i) = 0
      Player.RatingD(i) = 0
      Player.RatingE(i) = 0
      Player.RatingX(i) = 0
    Next i
    For i = 0 To 20
      Player.PassStats(i) = 0
      Player.RushStats(i) = 0
      Player.RecStats(i) = 0
      Player.DefStats(i) = 0
      Player.PuntStats(i) = 0
      Player.KickStats(i) = 0
      Player.PuntRetStats(i) = 0
      Player.KickRetStats(i) = 0
      Player.GeneralStats(i) = 0
      Player.TeamStats(i) = 0
      ' TeamStats is cleared over two halves: indices 0 to 20 here, and 21 to 41 through the
      ' offset.
      Player.TeamStats(i + 21) = 0
      Player.PFFStats(i) = 0
      Player.PFFStats2(i) = 0
      ' The UBound guard lets FutureStats3 be shorter than 21 entries without going out of range.
      If i <= UBound(Player.FutureStats3) Then Player.FutureStats3(i) = 0
    Next i
    Player.KRRating = " "
    Player.KRLetter = " "
    Player.KRLong = " "
    Player.PRRating = " "
    Player.PRLetter = " "
    Player.PRLong = " "
    Player.PRFairCatch = " "
    Player.KCRating = " "
    Player.KCLetter = " "
    Player.PCRating = " "
    Player.PCLetter = " "
    Player.RetLetter = " "
    Player.RetLong = " "

    Player.Audible = " "
    Player.Interception = " "
    Player.Fumble = " "
    Player.Fatigue = " "
    Player.League1Status = "A"
    Player.League2Status = "A"
    Player.League3Status = "A"
    Player.League4Status = "A"
    Player.League5Status = "A"
    Player.LongFreq = " "
    Player.Draft = " "
    Player.CardLink = " "
    Player.CodeNumber = " "
    Player.Nickname = " "
    Player.Salary1 = " "
    Player.Salary2 = " "
    Player.Salary3 = " "
    Player.Salary4 = " "
    Player.Salary5 = " "
    Player.Extra = " "
    ' Every new record is stamped with this version string.
    Player.Version = "4SSV5.2"
    ' The record is written at the incremented PlayerLastRecord, which extends the player file by
    ' one record.
    FilePut(PlayerNum, Player, PlayerLastRecord)
    PlayerCurrentRecord = PlayerLastRecord
  End Sub
#End Region 'BUTTONS --------------------------------------------------------------
End Class
