' Edits coach records kept in a random-access file and tied to the currently selected team.
' Loading lists every coach name, reads the team record, picks the team's preset coach or else
' record 1, fills the player combos from the roster, and then calls ShowCoach to copy that coach
' record into the controls. SaveCoach does the reverse: it copies the controls and the Favs and
' NotFavs arrays back into the shared Coach structure and writes it to the same record number.
' Coach, Team and Player are shared buffers that each FileGet overwrites, so the order of reads
' decides which record a later line sees.
Partial Public Class frmCoachOld1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exiting always writes the shown coach back to its record before the form closes, so edits
    ''' made on the form are saved rather than dropped.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        SaveCoach()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the controls into the shared Coach structure and writes it at CoachCurrentRecord,
    ''' overwriting that record. Fields not set here, such as Runner1 to Runner4 and Receiver1 to
    ''' Receiver8, keep whatever the last FileGet into Coach left in them. Coach must therefore
    ''' still hold the current record when this runs.
    ''' </summary>
    Public Sub SaveCoach()
        Coach.CoachName = Trim(txtCoachName.Text)
        Coach.CallFavorite = numFavorite.Value
        Coach.CallNotFavorite = numNotFavorite.Value

        ' Only two states are stored. The first radio button gives 0, and anything else gives 1,
        ' including neither button being checked. ShowCoach reads them back with the same mapping.
        If rdoDistributeEveryone.Checked Then
            Coach.DistributeBall = 0
        Else
            Coach.DistributeBall = 1
        End If

        If rdoSubstituteFrequently.Checked Then
            Coach.OffSubstitute = 0
        Else
            Coach.OffSubstitute = 1
        End If

        ' The stored default is the list position: 0 to 4 for defense and 0 to 5 for offense, as
        ' filled in Load. If nothing is selected, -1 is written.
        Coach.DefaultDefense = cboDefaultDef.SelectedIndex
        Coach.DefaultOffense = cboDefaultOff.SelectedIndex

        Coach.LeagueForThisTeam = LeagueCurrentRecord
        Coach.LeagueName = League.LeagueName
        ' The quarter-numbered fields map to game situations. For long yardage, Q1 is tied, Q2
        ' behind and Q3 ahead. For short yardage, Q1 is tied, Q2 behind and Q4 ahead. ShowCoach
        ' uses the same pairing, so changing one side means changing the other.
        Coach.LongYdgOffQ1 = numLongYardageTied.Value
        Coach.LongYdgOffQ3 = numLongYardageAhead.Value
        Coach.LongYdgOffQ2 = numLongYardageBehind.Value
        Coach.ShortYdgOffQ4 = numShortYardageAhead.Value
        Coach.ShortYdgOffQ2 = numShortYardageBehind.Value
        Coach.ShortYdgOffQ1 = numShortYardageTied.Value
        Coach.OffStyle = numOffenseStyle.Value
        Coach.ThrowDeep = numThrowDeep.Value
        Coach.TeamName = Trim(Team.TeamName)
        Coach.TeamRecordForThisTeam = TeamCurrentRecord

        Coach.RunFreq1 = numRunFreq1.Value
        Coach.RunFreq2 = numRunFreq2.Value
        Coach.RunFreq3 = numRunFreq3.Value
        Coach.RunFreq4 = numRunFreq4.Value
        Coach.RecFreq1 = numRecFreq1.Value
        Coach.RecFreq2 = numRecFreq2.Value
        Coach.RecFreq3 = numRecFreq3.Value
        Coach.RecFreq4 = numRecFreq4.Value
        Coach.RecFreq5 = numRecFreq5.Value
        Coach.RecFreq6 = numRecFreq6.Value
        Coach.RecFreq7 = numRecFreq7.Value
        Coach.RecFreq8 = numRecFreq8.Value

        ' Copies all 21 slots, indices 0 to 20, of the working favorite arrays into the record.
        For n As Int16 = 0 To 20
            Coach.Favorite(n) = Favs(n)
            Coach.NotFavorite(n) = NotFavs(n)
        Next

        ' FilePut takes a 1-based record number in the file opened as CoachNum.
        FilePut(CoachNum, Coach, CoachCurrentRecord)

    End Sub

    ''' <summary>
    ''' Builds the lists, chooses which coach record to show, then hands off to ShowCoach.
    ''' </summary>
    Private Sub frmCoachOld1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The scroll bar spans coach record numbers, so its maximum is the last record.
        HScrollBar1.Maximum = CoachLastRecord

        Me.cboQuickFind.Items.Clear()
        ' The item order is what DefaultOffense and DefaultDefense store as an index: Pro Set is 0
        ' through Shotgun 5, and 3-4 is 0 through Dime 4.
        cboFavFormations.Items.Add("Pro Set")
        cboFavFormations.Items.Add("Ace")
        cboFavFormations.Items.Add("2 Tight End")
        cboFavFormations.Items.Add("I Formation")
        cboFavFormations.Items.Add("Spread")
        cboFavFormations.Items.Add("Shotgun")
        cboNotFavFormations.Items.Add("Pro Set")
        cboNotFavFormations.Items.Add("Ace")
        cboNotFavFormations.Items.Add("2 Tight End")
        cboNotFavFormations.Items.Add("I Formation")
        cboNotFavFormations.Items.Add("Spread")
        cboNotFavFormations.Items.Add("Shotgun")
        cboDefaultOff.Items.Add("Pro Set")
        cboDefaultOff.Items.Add("Ace")
        cboDefaultOff.Items.Add("2 Tight End")
        cboDefaultOff.Items.Add("I Formation")
        cboDefaultOff.Items.Add("Spread")
        cboDefaultOff.Items.Add("Shotgun")
        cboDefaultDef.Items.Add("3-4")
        cboDefaultDef.Items.Add("4-3")
        cboDefaultDef.Items.Add("Short Yardage")
        cboDefaultDef.Items.Add("Nickel")
        cboDefaultDef.Items.Add("Dime")

        ' With no coach records yet, the new-coach button's click handler runs before any record
        ' is read.
        If CoachLastRecord < 1 Then
            btnNew.PerformClick()
        End If
        ' Reads records 1 to CoachLastRecord, so quick-find position 0 is record 1. This loop
        ' leaves the last record in Coach, which is why the chosen coach is read again below.
        For n As Int16 = 1 To CoachLastRecord
            FileGet(CoachNum, Coach, n)
            cboQuickFind.Items.Add(Trim(Coach.CoachName))
        Next

        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' A nonzero PreSpecifiedCoach is the record number of the team's coach, and that coach is
        ' shown first. Otherwise record 1 is shown.
        If Team.PreSpecifiedCoach <> 0 Then
            CoachCurrentRecord = Team.PreSpecifiedCoach
            FileGet(CoachNum, Coach, CoachCurrentRecord)
            lblCoach.Text = Trim(Team.TeamName) + " Head Coach: " + Coach.CoachName
        Else
            CoachCurrentRecord = 1
            FileGet(CoachNum, Coach, CoachCurrentRecord)
            lblCoach.Text = Trim(Team.TeamName) + " Head Coach: : None"
        End If

        ' Team colors are stored as Win32 color values and converted for the text box.
        txtTeamName.BackColor = ColorTranslator.FromWin32(Team.NewKolor)
        txtTeamName.ForeColor = ColorTranslator.FromWin32(Team.NewKolor2)

        txtTeamName.Text = Trim(Team.TeamName)

        txtCoachName.Text = Trim(Coach.CoachName)

        For n As Int16 = 0 To 20
            Favs(n) = Coach.Favorite(n)
            NotFavs(n) = Coach.NotFavorite(n)
        Next

        ' Roster slots 1 to 100 hold player record numbers, and 0 marks an empty slot. A player
        ' whose first position is RB or WR goes into both lists, TE only into the receiver list,
        ' and QB only into the runner list. Each is shown as first initial, a dot and the trimmed
        ' last name.
        For n As Int16 = 1 To 100
            If Team.Players(n) <> 0 Then
                FileGet(PlayerNum, Player, Team.Players(n))
                If Trim(Player.Position1) = "RB" Or Trim(Player.Position1) = "TE" Or Trim(Player.Position1) = "WR" Then
                    Me.cboPlayerRecFreq.Items.Add(Mid(Player.FirstName, 1, 1) + "." + Trim(Player.LastName))
                End If

                If Trim(Player.Position1) = "RB" Or Trim(Player.Position1) = "QB" Or Trim(Player.Position1) = "WR" Then
                    Me.cboPlayerRunFreq.Items.Add(Mid(Player.FirstName, 1, 1) + "." + Trim(Player.LastName))
                End If
            End If
        Next n

        ShowCoach()


    End Sub

    Private Sub GroupBox8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox8.Enter

    End Sub
    ''' <summary>
    ''' Shows the coach at CoachCurrentRecord. The label is built first from the team's preset
    ''' coach, which reads that record into Coach, so the current record must be read again
    ''' afterward. The label therefore names the hired coach even while another record is browsed.
    ''' </summary>
    Public Sub ShowCoach()
        ' Set before HScrollBar1.Value below, since a Value above Maximum throws.
        HScrollBar1.Maximum = CoachLastRecord


        If Team.PreSpecifiedCoach <> 0 Then
            FileGet(CoachNum, Coach, Team.PreSpecifiedCoach)
            lblCoach.Text = Trim(Team.TeamName) + " Head Coach: " + Coach.CoachName
        Else
            lblCoach.Text = Trim(Team.TeamName) + " Head Coach:  NONE HIRED"
        End If

        For n As Int16 = 0 To 20
            Favs(n) = 0
            NotFavs(n) = 0
        Next

        FileGet(CoachNum, Coach, CoachCurrentRecord)
        For n As Int16 = 0 To 20
            Favs(n) = Coach.Favorite(n)
            NotFavs(n) = Coach.NotFavorite(n)
        Next

        numRunFreq1.Value = 0
        numRunFreq2.Value = 0
        numRunFreq3.Value = 0
        numRunFreq4.Value = 0
        numRecFreq1.Value = 0
        numRecFreq2.Value = 0
        numRecFreq3.Value = 0
        numRecFreq4.Value = 0
        numRecFreq5.Value = 0
        numRecFreq6.Value = 0
        numRecFreq7.Value = 0
        numRecFreq8.Value = 0

        ' Runner and Receiver are zeroed so a slot with no assigned player keeps no value from the
        ' previous coach. They are used from index 1, matching Runner1 to Runner4 and Receiver1 to
        ' Receiver8.
        For n As Int16 = 0 To 4
            Runner(n) = 0
        Next
        For n As Int16 = 0 To 8
            Receiver(n) = 0
        Next

        chkListFav.Items.Clear()
        chkListNotFav.Items.Clear()
        txtCoachName.Text = Trim(Coach.CoachName)
        OFormation = Coach.DefaultOffense
        DFormation = Coach.DefaultDefense
        ' SelectedIndex must be -1 or lie within the items added in Load, 0 to 5 for offense and 0
        ' to 4 for defense, or the assignment throws.
        cboDefaultOff.SelectedIndex = OFormation
        cboDefaultDef.SelectedIndex = DFormation
        ' Each NumericUpDown throws if the stored value lies outside its Minimum and Maximum.
        numLongYardageTied.Value = Coach.LongYdgOffQ1
        numLongYardageBehind.Value = Coach.LongYdgOffQ2
        numLongYardageAhead.Value = Coach.LongYdgOffQ3
        numShortYardageTied.Value = Coach.ShortYdgOffQ1
        numShortYardageAhead.Value = Coach.ShortYdgOffQ4
        numShortYardageBehind.Value = Coach.ShortYdgOffQ2
        numThrowDeep.Value = Coach.ThrowDeep
        numOffenseStyle.Value = Coach.OffStyle
        ' Values other than 0 or 1 leave both radio buttons as they were.
        If Coach.DistributeBall = 0 Then
            rdoDistributeEveryone.Checked = True
        ElseIf Coach.DistributeBall = 1 Then
            rdoDistributeKeyPlayers.Checked = True
        End If
        If Coach.OffSubstitute = 0 Then
            rdoSubstituteFrequently.Checked = True
        ElseIf Coach.OffSubstitute = 1 Then
            rdoSubstituteAsNeeded.Checked = True
        End If

        lblRunFreq1.Text = "" : lblRunFreq2.Text = "" : lblRunFreq3.Text = "" : lblRunFreq4.Text = ""
        lblRecFreq1.Text = "" : lblRecFreq2.Text = "" : lblRecFreq3.Text = "" : lblRecFreq4.Text = "" : lblRecFreq5.Text = "" : lblRecFreq6.Text = "" : lblRecFreq7.Text = "" : lblRecFreq8.Text = ""

        ' A zero player number means the slot is empty, so its label stays blank and its Runner
        ' entry stays 0. For a filled slot the label is the first initial, a dot and the last
        ' name, which unlike the Load lists is not trimmed.
        If Coach.Runner1 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner1)
            lblRunFreq1.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Runner(1) = Coach.RunFreq1
        End If
        If Coach.Runner2 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner2)
            lblRunFreq2.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Runner(2) = Coach.RunFreq2
        End If
        If Coach.Runner3 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner3)
            lblRunFreq3.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Runner(3) = Coach.RunFreq3
        End If
        If Coach.Runner4 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner4)
            lblRunFreq4.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Runner(4) = Coach.RunFreq4
        End If

        ' The spin boxes take the stored frequencies whether or not a player is assigned, and
        ' NumControlEnabler below disables the ones for empty slots.
        numRunFreq1.Value = Coach.RunFreq1
        numRunFreq2.Value = Coach.RunFreq2
        numRunFreq3.Value = Coach.RunFreq3
        numRunFreq4.Value = Coach.RunFreq4

        If Coach.Receiver1 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver1)
            lblRecFreq1.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(1) = Coach.RecFreq1
        End If
        If Coach.Receiver2 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver2)
            lblRecFreq2.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(2) = Coach.RecFreq2
        End If
        If Coach.Receiver3 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver3)
            lblRecFreq3.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(3) = Coach.RecFreq3
        End If
        If Coach.Receiver4 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver4)
            lblRecFreq4.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(4) = Coach.RecFreq4
        End If
        If Coach.Receiver5 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver5)
            lblRecFreq5.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(5) = Coach.RecFreq5
        End If
        If Coach.Receiver6 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver6)
            lblRecFreq6.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(6) = Coach.RecFreq6
        End If
        If Coach.Receiver7 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver7)
            lblRecFreq7.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(7) = Coach.RecFreq7
        End If
        If Coach.Receiver8 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver8)
            lblRecFreq8.Text = Mid(Player.FirstName, 1, 1) + "." + Player.LastName
            Receiver(8) = Coach.RecFreq8
        End If
        numRecFreq1.Value = Coach.RecFreq1
        numRecFreq2.Value = Coach.RecFreq2
        numRecFreq3.Value = Coach.RecFreq3
        numRecFreq4.Value = Coach.RecFreq4
        numRecFreq5.Value = Coach.RecFreq5
        numRecFreq6.Value = Coach.RecFreq6
        numRecFreq7.Value = Coach.RecFreq7
        numRecFreq8.Value = Coach.RecFreq8

        NumControlEnabler(Coach.Runner1, numRunFreq1)
        NumControlEnabler(Coach.Runner2, numRunFreq2)
        NumControlEnabler(Coach.Runner3, numRunFreq3)
        NumControlEnabler(Coach.Runner4, numRunFreq4)
        NumControlEnabler(Coach.Receiver1, numRecFreq1)
        NumControlEnabler(Coach.Receiver2, numRecFreq2)
        NumControlEnabler(Coach.Receiver3, numRecFreq3)
        NumControlEnabler(Coach.Receiver4, numRecFreq4)
        NumControlEnabler(Coach.Receiver5, numRecFreq5)
        NumControlEnabler(Coach.Receiver6, numRecFreq6)
        NumControlEnabler(Coach.Receiver7, numRecFreq7)
        NumControlEnabler(Coach.Receiver8, numRecFreq8)
        ' The scroll bar position follows the shown record number.
        HScrollBar1.Value = CoachCurrentRecord

        ' Both formation pickers start at the coach's default offense.
        cboFavFormations.SelectedIndex = OFormation
        cboNotFavFormations.SelectedIndex = OFormation

        lblCoach.Text = lblCoach.Text


        ' Runs last, after Favs and NotFavs hold this coach's values and both check lists have
        ' been cleared.
        ShowFavorites()
    End Sub
    ''' <summary>
    ''' Enables the spin box only when x, a player record number, is nonzero, so a frequency can be
    ''' edited only for an assigned runner or receiver.
    ''' </summary>
    Public Sub NumControlEnabler(ByVal x As Int16, ByVal t As System.Windows.Forms.NumericUpDown)

        If x = 0 Then
            t.Enabled = False
        Else
            t.Enabled = True
        End If

    End Sub

End Class
