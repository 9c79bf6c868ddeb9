Option Strict Off
Option Explicit On
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called on plays that can hurt the ball carrier. Each call counts in InjuryTries. A hurt
    ''' player's status character keeps him out: "Z" a ding (the next play), "P" one play, "B" a
    ''' series, "Q" the quarter, "H" the half, "G" the game, "1" to "5" games more (CheckStatus
    ''' counts the in-game ones down; UpdateInj writes the others into the player file).
    ''' </summary>
    Sub Injury()
        Dim Hurt As Short
        Dim Chance As Single
        Dim Kind As Short
        Dim Codes() As String = {"Z", "P", "B", "Q", "H", "G", "1", "2", "3", "4", "5"}
        Dim Lengths() As String = {"shaken up", "out for a play", "out for the series", "out for the quarter", "out for the half", "out for the game", "out for 1 game", "out for 2 games", "out for 3 games", "out for 4 games", "out for 5 games or more"}

        InjuryTries = InjuryTries + 1
        Hurt = GlobalBritero.OffenseNumber(GlobalBritero.Carrier)
        If Hurt = 0 Then Exit Sub
        ' One call in three hurts someone; a player's INJURY rating adds a tenth for each point,
        ' and the game option's injury reducer takes its percentage off.
        Chance = (1 / 3 + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Hurt & "]/INJURY").InnerText.Trim) / 10) * (100 - GameOption.InjuryReducer) / 100
        If Rnd() >= Chance Then Exit Sub

        ' A d20 gives the length: 1-6 ding, 7-9 one play, 10-12 series, 13-14 quarter, 15 half,
        ' 16 game, 17-20 one to five games.
        Select Case Int(Rnd() * 20) + 1
            Case 1 To 6 : Kind = 0
            Case 7 To 9 : Kind = 1
            Case 10 To 12 : Kind = 2
            Case 13, 14 : Kind = 3
            Case 15 : Kind = 4
            Case 16 : Kind = 5
            Case 17 : Kind = 6
            Case 18 : Kind = 7
            Case 19 : Kind = 8 + Int(Rnd() * 2)
            Case Else : Kind = 10
        End Select
        InjuryCount = InjuryCount + 1
        InjuryTypes(Kind) = InjuryTypes(Kind) + 1
        GlobalBritero.PlayerStatus(Hurt) = Codes(Kind)
        GlobalBritero.InjuryDescription = " Injury: " & GlobalBritero.OffenseName(GlobalBritero.Carrier).Trim & " is " & Lengths(Kind) & ". "
    End Sub

    ''' <summary>
    ''' A fumble result: x is the ball carrier's FUMBLE value. The ball comes loose on a d10 roll
    ''' under x; the offense falls on it on 1-3 of a d6, otherwise the nearest defender recovers
    ''' and the ball changes hands at the spot, as after an interception with no return.
    ''' </summary>
    Sub Fumble(ByVal x As Short)
        Dim Recoverer As Short
        If Int(Rnd() * 10) >= x Then Exit Sub
        If Int(Rnd() * 6) + 1 <= 3 Then
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Fumble! " & GlobalBritero.OffenseName(GlobalBritero.Carrier).Trim & " falls on the ball. "
            Exit Sub
        End If
        Recoverer = ProximityFinder(GlobalBritero.OZone(GlobalBritero.Carrier))
        GlobalBritero.DefPlayer = Recoverer
        StatsBritero.Stats.STTurnoverResult = "F"
        StatsBritero.Stats.STReturner = GlobalBritero.DefenseNumber(Recoverer)
        StatsBritero.Stats.STReturnResult = 0
        GlobalBritero.ReturnYards = 0
        GlobalBritero.Returner = GlobalBritero.DefenseNumber(Recoverer)
        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Fumble! Recovered by " & GlobalBritero.DefenseName(Recoverer).Trim & "! "
        lblSpeedSetting.Text = "Normal"
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ' The home offense was driving toward 100; the visitors take over at the spot.
            GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim
            GlobalBritero.YardLine = CShort(GlobalBritero.YardLine + GlobalBritero.YardageGained)
            If GlobalBritero.YardLine > 99 Then GlobalBritero.YardLine = 99
            If GlobalBritero.YardLine < 10 Then GlobalBritero.ToGo = GlobalBritero.YardLine Else GlobalBritero.ToGo = 10
        Else
            GlobalBritero.OffensiveTeam = lblHome.Text.Trim
            GlobalBritero.YardLine = CShort(GlobalBritero.YardLine - GlobalBritero.YardageGained)
            If GlobalBritero.YardLine < 1 Then GlobalBritero.YardLine = 1
            If GlobalBritero.YardLine > 90 Then GlobalBritero.ToGo = CShort(100 - GlobalBritero.YardLine) Else GlobalBritero.ToGo = 10
        End If
        GlobalBritero.Down = 1
        GlobalBritero.YardageGained = 0
        GlobalBritero.Turnover = 1
        GlobalBritero.BC = GlobalBritero.DefenseName(Recoverer)
    End Sub
End Class
