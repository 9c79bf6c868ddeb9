' Removes players from a team's platoon packages and hands off to the add, display, edit and help
' features. A label click highlights one of eleven platoon slots (0 to 10) and stores its index in
' RemoveMan. Then btnRemove or a double-click runs RemovePlayer, which reloads the team record,
' zeroes that slot in the package chosen by Platoon, saves the record and calls that package's
' Plat routine. RemovePlayer then clears every slot highlight. The list buttons turn the list
' selection into a player record number in PlayerCurrentRecord before opening a modal display or
' editor form.
Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses whatever slot index RemoveMan last received from a label click or double-click, so the
    ''' Click handlers must have run at least once for the removal to target a chosen slot.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        RemovePlayer()
    End Sub
    ''' <summary>
    ''' Each slot is cleared by writing 0 into the package array, and PlayerUsed at the same index
    ''' is zeroed too. For example, with Platoon = 6 and RemoveMan = 3, both DPackage1(3) and
    ''' PlayerUsed(3) become 0 before the record is saved.
    ''' </summary>
    Sub RemovePlayer()
        ' Reads the record at TeamBritero.TeamCurrentRecord from file number TeamBritero.TeamNum, so the
        ' edit starts from the stored copy rather than whatever TeamBritero.Team held before. Each
        ' case then writes the whole record back to the same record number with FilePut.
        FileGet(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
        ' PlayerUsed is cleared before the Select Case, so this happens even when Platoon matches
        ' none of the cases 1 to 18.
        PlayerUsed(RemoveMan) = 0
        ' Platoon picks the package array: 1 to 5 are OPackage1 to OPackage5, 6 to 10 are
        ' DPackage1 to DPackage5, 11 to 15 are the kick, punt and field goal packages, and 16 to
        ' 18 are the backups. Any other value skips the write and the Plat call, but the labels
        ' below are still reset.
        Select Case Platoon
            Case 1
                TeamBritero.Team.OPackage1(RemoveMan) = 0
                ' Platoon is set to 20 before FilePut and before the Plat routine runs, so that
                ' routine sees 20 instead of the case number that chose it.
                Platoon = 20
                ' The save must come before PlatOffPro, so the record on disk already has the
                ' zeroed slot when the next step runs.
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatOffPro()
            Case 2
                TeamBritero.Team.OPackage2(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatOffShort()
            Case 3
                TeamBritero.Team.OPackage3(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatOffLong()
            Case 4
                TeamBritero.Team.OPackage4(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatOff4WR()
            Case 5
                TeamBritero.Team.OPackage5(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatOffAce()
            Case 6
                TeamBritero.Team.DPackage1(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatDef344()
            Case 7
                TeamBritero.Team.DPackage2(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatDef434()
            Case 8
                TeamBritero.Team.DPackage3(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatDef524()
            Case 9
                TeamBritero.Team.DPackage4(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatDef425()
            Case 10
                TeamBritero.Team.DPackage5(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatDef416()
            Case 11
                TeamBritero.Team.KORetPackage(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatKORet()
            Case 12
                TeamBritero.Team.PTRetPackage(RemoveMan) = 0
                ' This case calls FilePut once before and once after setting Platoon. Both calls
                ' write the same record number with the same TeamBritero.Team contents.
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatPTRet()
            Case 13
                TeamBritero.Team.KOPackage(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatKOCov()
            Case 14
                TeamBritero.Team.PTPackage(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatPTCov()
            Case 15
                TeamBritero.Team.FieldGoal(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatFG()
            Case 16
                TeamBritero.Team.OBackups(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatOffSubs()
            Case 17
                TeamBritero.Team.DBackups(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatDefSubs()
            Case 18
                TeamBritero.Team.SBackups(RemoveMan) = 0
                Platoon = 20
                FilePut(TeamBritero.TeamNum, TeamBritero.Team, TeamBritero.TeamCurrentRecord)
                PlatSpecSubs()

        End Select
        ' All eleven labels go back to WhiteSmoke after any removal attempt, because a single
        ' Click only turns its own label yellow and never clears the others.
        lblPlatoon0.BackColor = Color.WhiteSmoke
        lblPlatoon1.BackColor = Color.WhiteSmoke
        lblPlatoon2.BackColor = Color.WhiteSmoke
        lblPlatoon3.BackColor = Color.WhiteSmoke
        lblPlatoon4.BackColor = Color.WhiteSmoke
        lblPlatoon5.BackColor = Color.WhiteSmoke
        lblPlatoon6.BackColor = Color.WhiteSmoke
        lblPlatoon7.BackColor = Color.WhiteSmoke
        lblPlatoon8.BackColor = Color.WhiteSmoke
        lblPlatoon9.BackColor = Color.WhiteSmoke
        lblPlatoon10.BackColor = Color.WhiteSmoke
    End Sub
    ''' <summary>
    ''' A single click only marks the slot. RemoveMan stays at this index until another label is
    ''' clicked, and btnRemove then acts on it.
    ''' </summary>
    Private Sub lblPlatoon0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon0.Click
        lblPlatoon0.BackColor = Color.Yellow
        RemoveMan = 0
    End Sub
    ''' <summary>
    ''' Windows Forms raises Click before DoubleClick, so the yellow highlight and RemoveMan are
    ''' already set. This handler repeats them and then removes the player right away.
    ''' </summary>
    Private Sub lblPlatoon0_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon0.DoubleClick
        lblPlatoon0.BackColor = Color.Yellow
        RemoveMan = 0
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon1.Click
        lblPlatoon1.BackColor = Color.Yellow
        RemoveMan = 1
    End Sub
    Private Sub lblPlatoon1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon1.DoubleClick
        lblPlatoon1.BackColor = Color.Yellow
        RemoveMan = 1
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon2.Click
        lblPlatoon2.BackColor = Color.Yellow
        RemoveMan = 2
    End Sub
    Private Sub lblPlatoon2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon2.DoubleClick
        lblPlatoon2.BackColor = Color.Yellow
        RemoveMan = 2
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon3.Click
        lblPlatoon3.BackColor = Color.Yellow
        RemoveMan = 3
    End Sub
    Private Sub lblPlatoon3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon3.DoubleClick
        lblPlatoon3.BackColor = Color.Yellow
        RemoveMan = 3
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon4.Click
        lblPlatoon4.BackColor = Color.Yellow
        RemoveMan = 4
    End Sub
    Private Sub lblPlatoon4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon4.DoubleClick
        lblPlatoon4.BackColor = Color.Yellow
        RemoveMan = 4
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon5.Click
        lblPlatoon5.BackColor = Color.Yellow
        RemoveMan = 5
    End Sub
    Private Sub lblPlatoon5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon5.DoubleClick
        lblPlatoon5.BackColor = Color.Yellow
        RemoveMan = 5
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon6.Click
        lblPlatoon6.BackColor = Color.Yellow
        RemoveMan = 6
    End Sub
    Private Sub lblPlatoon6_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon6.DoubleClick
        lblPlatoon6.BackColor = Color.Yellow
        RemoveMan = 6
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon7.Click
        lblPlatoon7.BackColor = Color.Yellow
        RemoveMan = 7
    End Sub
    Private Sub lblPlatoon7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon7.DoubleClick
        lblPlatoon7.BackColor = Color.Yellow
        RemoveMan = 7
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon8.Click
        lblPlatoon8.BackColor = Color.Yellow
        RemoveMan = 8
    End Sub
    Private Sub lblPlatoon8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon8.DoubleClick
        lblPlatoon8.BackColor = Color.Yellow
        RemoveMan = 8
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon9.Click
        lblPlatoon9.BackColor = Color.Yellow
        RemoveMan = 9
    End Sub
    Private Sub lblPlatoon9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon9.DoubleClick
        lblPlatoon9.BackColor = Color.Yellow
        RemoveMan = 9
        RemovePlayer()
    End Sub
    Private Sub lblPlatoon10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon10.Click
        lblPlatoon10.BackColor = Color.Yellow
        RemoveMan = 10
    End Sub
    Private Sub lblPlatoon10_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlatoon10.DoubleClick
        lblPlatoon10.BackColor = Color.Yellow
        RemoveMan = 10
        RemovePlayer()
    End Sub

    ''' <summary>
    ''' Passes the fixed argument 12 to AddPlayer. The list selection is not read here.
    ''' </summary>
    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles List1.DoubleClick
        AddPlayer(12)
    End Sub
    Private Sub btnDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Dim frm As New frmDisplayPlayer
        ' List1 is zero-based while Team.Players is read from index 1, so a selected index of 2
        ' reads Team.Players(3). With no selection, SelectedIndex is -1, so Team.Players(0) is
        ' read.
        PlayerCurrentRecord = Team.Players(List1.SelectedIndex + 1)
        ' PlayerCurrentRecord has already been overwritten, so it stays 0 after this early exit.
        ' The form created above is never shown in that case.
        If PlayerCurrentRecord = 0 Then
            MsgBox("Select a player, first.")
            Exit Sub
        End If
        ' Modal, so this handler waits until frmDisplayPlayer closes. The form finds its player
        ' only through the shared PlayerCurrentRecord set above.
        frm.ShowDialog()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim frm As New frmPlayerEditor
        ' Same mapping as btnDisplay: list index plus one gives the Team.Players slot, and a 0
        ' there means no player.
        PlayerCurrentRecord = Team.Players(List1.SelectedIndex + 1)
        If PlayerCurrentRecord = 0 Then
            ' Str puts a leading space before a non-negative number, so the current team record
            ' number appears after the sentence separated by a space.
            MsgBox("Select a player, first." & Str(TeamCurrentRecord))
            Exit Sub
        End If
        ' frmPlayerEditor runs modally, and this form keeps no lock on the input, so whatever the
        ' editor changes is in place when control returns here.
        frm.ShowDialog()
    End Sub
    Private Sub mnuHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Opens the help file or URL stored in HelpProvider1.HelpNamespace, with this form as the
        ' parent of the help window.
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub
End Class
