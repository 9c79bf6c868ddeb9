Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

#Region " DO NOT EDIT"

    Function PlayerRanker(ByVal x As Short) As Integer
        Dim PPosA As Short
        Dim AgeRank As Short
        Dim InjuryRank As Short
        Dim CollegeRank As Short
        Dim POsRank As Short
        Dim SenRank As Short
        Dim SenPos As Short
        Dim HighestPotential As Short
        Dim PunterRank As Short
        Dim KickerRank As Short
        Dim PotA(3000), PotB(100) As Object
        Cursor = Cursors.WaitCursor

        POsRank = 11


        FileGet(PlayerNum, Player, x)
        Top5Pos(x) = Player.Position1.Trim


        PPosA = 0
        If Player.Position1.Trim = "QB" Or Player.Position1.Trim = "RB" Or Trim(Player.Position1.Trim) = "T" Or Trim(Player.Position1.Trim) = "G" Or Trim(Player.Position1.Trim) = "C" Or Trim(Player.Position1.Trim) = "OL" Or Trim(Player.Position1.Trim) = "WR" Or Trim(Player.Position1.Trim) = "TE" Then
            If Val(Player.RatingA(0)) >= 8 Then PPosA = 10 * (Val(Player.RatingA(0)) - 7)
            If Val(Player.RatingB(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 7)
            If Val(Player.RatingC(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 7)
            If Val(Player.RatingD(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 7)
            If Val(Player.RatingE(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 7)
        Else
            If Val(Player.RatingA(0)) >= 4 Or Player.RatingA(0) = 6 Then
                PPosA = 10 * (Val(Player.RatingA(0)) - 3)
            End If
            If Val(Player.RatingB(0)) >= 4 Or Player.RatingB(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 3)
            If Val(Player.RatingC(0)) >= 4 Or Player.RatingC(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 3)
            If Val(Player.RatingD(0)) >= 4 Or Player.RatingD(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 3)
            If Val(Player.RatingE(0)) >= 4 Or Player.RatingE(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingA(0)) - 3)
        End If

        InjuryRank = Val(Player.Injury)

        Select Case Trim(Player.Draft)
            Case "0" : CollegeRank = 0
            Case "1" : CollegeRank = 100
            Case "2" : CollegeRank = 50
            Case "3" : CollegeRank = 30
            Case Else : CollegeRank = 45 - Val(Player.Draft) * 5
        End Select

        If Val(Player.Age) > 25 Then CollegeRank = 0

        AgeRank = 0
        PPosA = 0
        If Player.Position1.Trim = "QB" Or Player.Position1.Trim = "RB" Or Trim(Player.Position1.Trim) = "T" Or Trim(Player.Position1.Trim) = "G" Or Trim(Player.Position1.Trim) = "C" Or Trim(Player.Position1.Trim) = "OL" Or Trim(Player.Position1.Trim) = "WR" Or Trim(Player.Position1.Trim) = "TE" Then
            If Val(Player.RatingA(0)) >= 8 Then PPosA = 10 * (Val(Player.RatingA(0)) - 7)
            If Val(Player.RatingB(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingB(0)) - 7)
            If Val(Player.RatingC(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingC(0)) - 7)
            If Val(Player.RatingD(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingD(0)) - 7)
            If Val(Player.RatingE(0)) >= 8 Then PPosA = PPosA + 10 * (Val(Player.RatingE(0)) - 7)
        Else
            If Val(Player.RatingA(0)) >= 4 Or Player.RatingA(0) = 6 Then
                PPosA = 10 * (Val(Player.RatingA(0)) - 3)
            End If
            If Val(Player.RatingB(0)) >= 4 Or Player.RatingB(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingB(0)) - 3)
            If Val(Player.RatingC(0)) >= 4 Or Player.RatingC(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingC(0)) - 3)
            If Val(Player.RatingD(0)) >= 4 Or Player.RatingD(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingD(0)) - 3)
            If Val(Player.RatingE(0)) >= 4 Or Player.RatingE(0) = 6 Then PPosA = PPosA + 10 * (Val(Player.RatingE(0)) - 3)
        End If

        If chkInjury.Checked Then InjuryRank = 0
        If Player.Position1.Trim = "QB" Then

            SenPos = 255
            SenRank = 31
            HighestPotential = (Player.RatingC(0) + Player.RatingD(0)) + Player.RatingE(0)
            If Player.RatingC(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingE(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingE(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingB(0) >= 7 Then HighestPotential = HighestPotential + Player.RatingB(0) - 7
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 21) * 83.3 + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5) + Player.RatingB(0)
        End If
        If Player.Position1.Trim = "DE" Or Player.Position1.Trim = "DT" Or Player.Position1.Trim = "DL" Then
            SenPos = 150
            SenRank = 27
            HighestPotential = Player.RatingA(0) + Player.RatingB(0)
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 6) * 125 + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5)
        End If
        If Trim(Player.Position1.Trim) = "C" Or Trim(Player.Position1.Trim) = "G" Or Trim(Player.Position1.Trim) = "T" Or Player.Position1.Trim = "OL" Then
            SenPos = 80
            SenRank = 29
            HighestPotential = Player.RatingA(0) + Player.RatingB(0) + Player.RatingC(0) + Player.RatingD(0) + Player.RatingE(0)
            If Player.RatingA(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingB(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingE(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingA(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingB(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingE(0) = 11 Then HighestPotential = HighestPotential + 9
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 35) * 50 + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5)
        End If
        If Player.Position1.Trim = "RB" Then
            SenPos = 110
            SenRank = 26
            HighestPotential = Player.RatingX(0) + Player.RatingA(0) + Player.RatingB(0) + Player.RatingC(0)
            If Player.RatingA(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingB(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingA(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingB(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 11 Then HighestPotential = HighestPotential + 9
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 26) * 45 + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5)
        End If
        If Player.Position1.Trim = "WR" Then
            SenPos = 110
            SenRank = 28
            HighestPotential = Player.RatingX(0) + Player.RatingC(0) + Player.RatingD(0) + Player.RatingE(0)
            If Player.RatingC(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingE(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingE(0) = 11 Then HighestPotential = HighestPotential + 9
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 24) * (1000 / 16) + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5)
        End If
        If Player.Position1.Trim = "CB" Or Player.Position1.Trim = "DB" Or RTrim(Player.Position1.Trim) = "S" Then
            SenPos = 70
            SenRank = 27
            HighestPotential = Player.RatingA(0) + Player.RatingC(0) + Player.RatingD(0) + Player.RatingE(0)
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 11) * (1000 / 16) + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5)
        End If
        If Player.Position1.Trim = "TE" Then
            SenPos = 125
            SenRank = 28
            HighestPotential = Player.RatingX(0) + Player.RatingC(0) + Player.RatingD(0) + Player.RatingE(0)
            If Player.RatingE(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 10 Then HighestPotential = HighestPotential + 9
            If Player.RatingE(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingC(0) = 11 Then HighestPotential = HighestPotential + 9
            If Player.RatingD(0) = 11 Then HighestPotential = HighestPotential + 9
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 25) * (1000 / 16) + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5)
        End If

        If RTrim(Player.Position1.Trim) = "P" Then
            AgeRank = 500
            If PunterRank > 0 Then AgeRank = 1
        End If
        If RTrim(Player.Position1.Trim) = "K" Then
            AgeRank = 500
            If KickerRank > 0 Then AgeRank = 1
        End If

        If Player.Position1.Trim = "LB" Then
            SenPos = 80
            SenRank = 27
            HighestPotential = Player.RatingA(0) + Player.RatingB(0) + Player.RatingC(0) + Player.RatingD(0)
            If chkAge.Checked Then SenRank = Val(Player.Age)
            AgeRank = (HighestPotential - 11) * (1000 / 16) + 1000 + SenPos + (SenRank - Val(Player.Age)) * 30 + (InjuryRank * 5)
        End If

        AgeRank = AgeRank + PPosA + CollegeRank

        PlayerRanker = AgeRank
    End Function

#End Region

    Private Sub mnuXMLRosterAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXMLRosterAll.Click

    End Sub

    Private Sub mnuExit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click

        FileGet(TeamNum, Team, TeamCurrentRecord)
        Team.TeamInitials = Trim(txtTeamInitials.Text)
        Team.Stadium = Trim(txtStadium.Text)
        Team.Hot = cboHot.SelectedIndex
        Team.Cold = cboCold.SelectedIndex
        Team.Precipitation = cboPrecipitation.SelectedIndex
        Team.Wind = cboWind.SelectedIndex
        FilePut(TeamNum, Team, TeamCurrentRecord)
        Me.Close()
    End Sub

End Class
