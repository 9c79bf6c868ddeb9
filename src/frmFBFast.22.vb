' Builds the offensive and defensive lineups for a play from XML data, ages per-player in-game
' counters, and turns a field goal attempt into a result column. The lineup routines first set the
' current eleven players from "U" back to "N" in the shared PlayerStatus table. They then read
' platoon player numbers, last names and field zones from xmlstats and xmlZones, and mark each
' chosen player "U". Players left without "U" go to SubPlayer with their slot, and slots holding 0
' fall back to player 1 or 101. FieldGoal sets the kicking formation and package before it calls
' InitialzOffense, so that call loads the kicking unit; it then saves settings and shows the
' play-by-play.
Option Strict Off
Option Explicit On

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DefenseNumber, DefenseName and DZone for the eleven defensive slots and keeps
    ''' PlayerStatus in step with who is on the field.
    ''' </summary>
    Sub InitialzDefense()

        Dim Loopc As Short
        For Loopc = 0 To 10
            ' Frees the previous defenders before DefenseNumber is overwritten below; otherwise
            ' their "U" marks would stay behind and block them from being picked again.
            If PlayerStatus(DefenseNumber(Loopc)) = "U" Then PlayerStatus(DefenseNumber(Loopc)) = "N"
        Next Loopc

        Dim ZoneFieldName As String
        Dim PlatoonFieldName As String
        Dim TeamFieldName As String

        For Loopc = 0 To 10
            ' XPath positions are one-based, hence Loopc + 1 for slots 0 to 10.
            ZoneFieldName = "/ZONEDATA/ZONES[" & DFormation & "]/ZONE[" & Loopc + 1 & "]"
            DZone(Loopc) = xmlZones.SelectSingleNode(ZoneFieldName).InnerText()

        Next Loopc

        ' The defense is the side not on offense: with the home team on offense the defenders come
        ' from TEAMDATA[1], otherwise from TEAMDATA[2].
        If OffensiveTeam = lblHome.text.trim Then
            TeamCurrentRecord = 1
        Else
            TeamCurrentRecord = 2
        End If

        For Loopc = 0 To 10
            ZoneFieldName = "/ZONEDATA/ZONES[" & DFormation & "]/ZONE[" & Loopc + 1 & "]"
            DZone(Loopc) = xmlZones.SelectSingleNode(ZoneFieldName).InnerText()

            PlatoonFieldName = "/STATSDATA/TEAMDATA[" & TeamCurrentRecord & "]/PLATOONS[" & DPackage & "]/PLATOON[" & Loopc + 1 & "]"
            ' The platoon entry is a player number, which then indexes PLAYER[] for the name and
            ' PlayerStatus for availability.
            DefenseNumber(Loopc) = xmlstats.SelectSingleNode(PlatoonFieldName).InnerText.Trim

            TeamFieldName = "/STATSDATA/PLAYERDATA/PLAYER[" & DefenseNumber(Loopc) & "]/LAST_NAME"
            DefenseName(Loopc) = xmlstats.SelectSingleNode(TeamFieldName).InnerText().Trim

            ' Only players marked "N" are claimed. If a number appears in two slots, the second
            ' finds it already "U" and keeps it, so it is not substituted below.
            If PlayerStatus(DefenseNumber(Loopc)) = "N" Then PlayerStatus(DefenseNumber(Loopc)) = "U"
        Next Loopc

        Dim Sector As Short

        For Loopc = 0 To 10

            ' SubPlayer gets the defending team's label, the one opposite OffensiveTeam; if
            ' OffensiveTeam matches neither label, no substitution happens.
            Select Case OffensiveTeam
                Case lblHome.text.Trim
                    If PlayerStatus(DefenseNumber(Loopc)) <> "U" Then
                        SubPlayer(DefenseNumber(Loopc), lblVisitor.text.Trim, Loopc)
                    End If
                Case lblVisitor.text.Trim
                    If PlayerStatus(DefenseNumber(Loopc)) <> "U" Then
                        SubPlayer(DefenseNumber(Loopc), lblHome.text.Trim, Loopc)
                    End If
            End Select

        Next Loopc

        ' An empty slot (0) takes the defending team's first player number, 1 for the visitor and
        ' 101 for home, only if that player is "N". He is then marked "U", so a second empty slot
        ' stays 0.
        For Loopc = 0 To 10
            If DefenseNumber(Loopc) = 0 Then

                If OffensiveTeam = lblHome.text.Trim Then
                    Sector = 1
                    If PlayerStatus(Sector) = "N" Then DefenseNumber(Loopc) = Sector : PlayerStatus(Sector) = "U"
                Else
                    Sector = 101
                    If PlayerStatus(Sector) = "N" Then DefenseNumber(Loopc) = Sector : PlayerStatus(Sector) = "U"
                End If
            End If
        Next Loopc

    End Sub

    ''' <summary>
    ''' Fills OffenseNumber, OffenseName and OZone for the eleven offensive slots, resting starters
    ''' when the offense has a large late lead.
    ''' </summary>
    Sub InitialzOffense()

        Dim Loopc As Short
        Dim Sector As Short
        Dim ScoreDifferential As Short

        If OffensiveTeam = lblHome.text.Trim Then
            ' The differential is seen from the offense: home 28, visitor 7 with home on offense
            ' gives 21.
            ScoreDifferential = Val(lblHTotalScore.Text) - Val(lblVTotalScore.Text)
        Else
            ScoreDifferential = Val(lblVTotalScore.Text) - Val(lblHTotalScore.Text)
        End If

        For Loopc = 0 To 10
            If PlayerStatus(OffenseNumber(Loopc)) = "U" Then PlayerStatus(OffenseNumber(Loopc)) = "N"
        Next Loopc

        If OffensiveTeam = lblHome.text.Trim Then
            ' The offense reads the other TEAMDATA record than InitialzDefense: 2 for home, 1 for
            ' visitor.
            TeamCurrentRecord = 2
        Else
            TeamCurrentRecord = 1
        End If

        For Loopc = 0 To 10
            Dim OPlatoonFieldName As String = "/STATSDATA/TEAMDATA[" & TeamCurrentRecord & "]/PLATOONS[" & OPackage & "]/PLATOON[" & Loopc + 1 & "]"
            OffenseNumber(Loopc) = xmlstats.SelectSingleNode(OPlatoonFieldName).InnerText.Trim

            Dim OTeamFieldName As String = "/STATSDATA/PLAYERDATA/PLAYER[" & OffenseNumber(Loopc) & "]/LAST_NAME"
            OffenseName(Loopc) = xmlstats.SelectSingleNode(OTeamFieldName).InnerText().Trim

            Dim OZoneFieldName As String = "/ZONEDATA/ZONES[" & OFormation & "]/ZONE[" & Loopc + 1 & "]"
            OZone(Loopc) = xmlZones.SelectSingleNode(OZoneFieldName).InnerText()

            If PlayerStatus(OffenseNumber(Loopc)) = "N" Then PlayerStatus(OffenseNumber(Loopc)) = "U"

            If TeamCurrentRecord = 2 And OffenseNumber(Loopc) < 100 Then
                OffenseNumber(Loopc) = OffenseNumber(Loopc)
            End If

        Next Loopc

        ' Example: quarter 4, TimeRemaining 250, leading by 21 meets the first test, and
        ' TimeRemaining 100 with a 15-point lead meets the second. Slots 0 to 5 are then set back
        ' to "N", so the next loop sends them to SubPlayer.
        If (Quarter >= 4 And TimeRemaining <= 300 And ScoreDifferential > 20) Or (Quarter >= 4 And TimeRemaining <= 120 And ScoreDifferential > 14) Then

            For Loopc = 0 To 5
                If PlayerStatus(OffenseNumber(Loopc)) = "U" Then PlayerStatus(OffenseNumber(Loopc)) = "N"
            Next Loopc
        End If

        For Loopc = 0 To 10
            ' Any slot whose player is not "U", whether rested above or carrying another status,
            ' is substituted from the offensive team.
            If PlayerStatus(OffenseNumber(Loopc)) <> "U" Then
                SubPlayer(OffenseNumber(Loopc), OffensiveTeam, Loopc)

            End If
        Next Loopc

        For Loopc = 0 To 10
            ' Unlike the defense fallback, the status is not changed here, so several empty slots
            ' can all receive the same player 1 or 101.
            If OffenseNumber(Loopc) = 0 Then

                If OffensiveTeam = lblVisitor.text.Trim Then
                    Sector = 1
                    If PlayerStatus(Sector) = "N" Then OffenseNumber(Loopc) = Sector
                Else
                    Sector = 101
                    If PlayerStatus(Sector) = "N" Then OffenseNumber(Loopc) = Sector
                End If
            End If
        Next Loopc

    End Sub

    ''' <summary>
    ''' Picks the defending team's helmet image, with formation 14 reversing which TEAMDATA record
    ''' is read and an empty HELMET replaced by a default bitmap. It then lowers the offensive
    ''' team's in-game counters.
    ''' </summary>
    Sub DisplayDefense()

        Dim HelmOpponent As String

        If OFormation = 14 Then
            If OffensiveTeam = lblHome.text.Trim Then
                HelmOpponent = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HELMET").InnerText().Trim
                If HelmOpponent.Trim = "" Then
                    HelmOpponent = "helm_blk.bmp"
                End If
            Else
                HelmOpponent = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/HELMET").InnerText().Trim
                If HelmOpponent.Trim = "" Then
                    HelmOpponent = "helm_wht.bmp"
                End If
            End If
        Else
            If OffensiveTeam = lblVisitor.text.Trim Then
                HelmOpponent = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HELMET").InnerText().Trim
                If HelmOpponent.Trim = "" Then
                    HelmOpponent = "helm_blk.bmp"
                End If
            Else
                HelmOpponent = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/HELMET").InnerText().Trim
                If HelmOpponent.Trim = "" Then
                    HelmOpponent = "helm_wht.bmp"
                End If
            End If
        End If

        Dim Loopc As Short

        ' Example: VisitDrive 6 lowers each VInTheGame(1 to 100) by 1, with 0 staying 0;
        ' VisitDrive 7 or 4 changes nothing.
        For Loopc = 1 To 100
            If OffensiveTeam = lblVisitor.text.Trim Then
                If VisitDrive > 5 And VisitDrive Mod 2 = 0 Then
                    VInTheGame(Loopc) -= 1
                    If VInTheGame(Loopc) < 0 Then
                        VInTheGame(Loopc) = 0
                    End If
                End If
            Else
                If HomeDrive > 5 And HomeDrive Mod 2 = 0 Then
                    HInTheGame(Loopc) -= 1
                    If HInTheGame(Loopc) < 0 Then
                        HInTheGame(Loopc) = 0
                    End If
                End If
            End If
        Next Loopc

    End Sub

    ''' <summary>
    ''' Picks the offensive team's helmet image, mirroring DisplayDefense: formation 14 reverses the
    ''' TEAMDATA record, and an empty HELMET falls back to black for record 2 and white for record
    ''' 1.
    ''' </summary>
    Sub DisplayOffense()

        Dim HelmOffense As String

        If OFormation = 14 Then
            If OffensiveTeam = lblVisitor.text.Trim Then
                HelmOffense = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HELMET").InnerText().Trim
                If HelmOffense.Trim = "" Then
                    HelmOffense = "helm_blk.bmp"
                End If
            Else
                HelmOffense = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/HELMET").InnerText().Trim
                If HelmOffense.Trim = "" Then
                    HelmOffense = "helm_wht.bmp"
                End If
            End If
        Else
            If OffensiveTeam = lblHome.text.Trim Then
                HelmOffense = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HELMET").InnerText().Trim
                If HelmOffense.Trim = "" Then
                    HelmOffense = "helm_blk.bmp"
                End If
            Else
                HelmOffense = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/HELMET").InnerText().Trim
                If HelmOffense.Trim = "" Then
                    HelmOffense = "helm_wht.bmp"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works out the kick distance and rating column for a field goal, then reloads the offense as
    ''' the kicking unit and records the play state.
    ''' </summary>
    Sub FieldGoal()

        Dim PlatoonFieldName As String
        Dim FieldGoalDistance As Short
        Dim FGLongest As Short
        Dim FGAdjustment As Short
        Dim FromBack As String

        'The start of the fieldgoal is the line of scrimmage plus 7 basic yards as defined
        'by the NFL.

        'Depending on the goal post positioning, then add 10 more yards to bring it to the
        'back line of the end zone.

        If OffensiveTeam = lblHome.text Then
            ' The kicker is slot 11 of platoon 15 of the kicking team's record, the same package
            ' OPackage is set to before InitialzOffense at the end.
            WinningPlayer = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PLATOONS[" & 15 & "]/PLATOON[11]").InnerText().Trim
        Else
            WinningPlayer = xmlstats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLATOONS[" & 15 & "]/PLATOON[11]").InnerText().Trim
        End If

        Kicker = WinningPlayer

        Dim FGLongestRange As String = "/STATSDATA/PLAYERDATA/PLAYER[" & Kicker & "]/FGLNG"
        FGLongest = xmlstats.SelectSingleNode(FGLongestRange).InnerText().Trim

        Dim PlayerName As String = "/STATSDATA/PLAYERDATA/PLAYER[" & Kicker & "]/LAST_NAME"
        Dim KickerName As String = xmlstats.SelectSingleNode(PlayerName).InnerText().Trim

        ' A kicker with no recorded longest kick is given 20, the range used by column D below.
        If FGLongest = 0 Then
            FGLongest = 20
        End If

        'if there is a touchdown then the kickoff will take precedence over everything else in the routines

        If Touchdown = 0 Then

            If OffensiveTeam = lblHome.text Then
                Dim GoalPosts As String = xmlstats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/GOALPOSTS").InnerText().Trim
                If GoalPosts = "BACKLINE" Then
                    FieldGoalDistance = (100 - YardLine) + 17
                Else
                    FieldGoalDistance = (100 - YardLine) + 7
                End If
                PlayByPlay = "This will be a " & Str(FieldGoalDistance) & " yard kick by " & KickerName & ". "
            Else
                Dim GoalPosts As String = xmlstats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/GOALPOSTS").InnerText().Trim
                If GoalPosts = "BACKLINE" Then
                    FieldGoalDistance = YardLine + 17
                Else
                    FieldGoalDistance = YardLine + 7
                End If
                PlayByPlay = "This will be a " & Str(FieldGoalDistance) & " yard kick by " & KickerName & ". "
            End If
        End If

        ' When Touchdown is nonzero the distance block is skipped, so 0 is stored and the earlier
        ' PlayByPlay text is kept.
        Stats.STFGDistance = CStr(FieldGoalDistance)

        'adjust for wind blowing either the home or visiting team's way

        Dim FGDISTANCE As Short = WindFactor
        Dim WeatherOn As String = xmlstats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText().Trim
        ' With weather on and Weather(3) = 1, the adjustment shifts the effective yard line toward
        ' the kicking team's goal when the wind helps it. Home moves toward 100, the visitor
        ' toward 0.
        If WeatherOn = "ON" Then
            If OffensiveTeam = lblHome.text.Trim Then
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then
                    'wind is blowing this teams way so subtract it's effect
                    FGAdjustment = FGDISTANCE
                End If
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then
                    'wind is blowing against this team so add to it's effect
                    FGAdjustment = -FGDISTANCE
                End If
            Else
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then
                    'wind is in the other team's favor so subtract to it's effect
                    FGAdjustment = -FGDISTANCE
                End If
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then
                    'wind is going this team's favor so add to it's effect
                    FGAdjustment = FGDISTANCE
                End If
            End If
        End If

        ' Cases are tried in order. Example for home with FGLongest 50: an effective 92 gives A,
        ' 65 gives D (65 >= 50), and 45 keeps the previous WinningColumn.
        If OffensiveTeam = lblHome.text.Trim Then
            Select Case YardLine + FGAdjustment
                Case Is >= 90
                    WinningColumn = "A"
                Case 80 To 89
                    WinningColumn = "B"
                Case 70 To 79
                    WinningColumn = "C"
                Case Is >= 100 - FGLongest
                    WinningColumn = "D"
                Case Else
                    WinningColumn = WinningColumn
            End Select
        Else
            ' The visitor mirror: 8 gives A, 25 gives C, and with FGLongest 40 an effective 35
            ' gives D.
            Select Case YardLine + FGAdjustment
                Case Is <= 10
                    WinningColumn = "A"
                Case 11 To 20
                    WinningColumn = "B"
                Case 21 To 30
                    WinningColumn = "C"
                Case Is <= FGLongest
                    WinningColumn = "D"
                Case Else
                    WinningColumn = WinningColumn
            End Select
        End If

        OffRating = WinningColumn
        ' The formation and package must be set before InitialzOffense, which reads OFormation and
        ' OPackage to load the kicking lineup and zones.
        OFormation = 16
        OPackage = 15
        InitialzOffense()
        CommandButtonSituation = 500
        PlayCurrentRecord = 304
        OldplayByPlay = PlayByPlay
        ' Settings are saved after CommandButtonSituation, PlayCurrentRecord and OldplayByPlay are
        ' updated, so the save includes them.
        SaveGameSettings()
        lblResult.Text = PlayByPlay

    End Sub


End Class
