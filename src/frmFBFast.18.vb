' Resolves a kickoff for the current play record (301 normal, 302 inside, 303 outside) and leaves
' the outcome in the shared GlobalBritero, StatsBritero and PlayBritero state. It rolls random
' distances, reads the kicker's result column and the game options from xmlStats, and moves
' YardLine by the kick distance. The play then either ends early on an out-of-bounds kick or a
' touchback, runs a return through Identify and Runback, or settles an onside recovery by zone
' matching. OffensiveTeam names the receiving side, so a recovery by the kicking team flips it to
' the other team. Callers rely on CommandButtonSituation, KOReturnResult and PlayByPlay being set
' before the routine returns.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports VB = Microsoft.VisualBasic
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Uses VB's Rnd, so each call draws new distances; the early exits through FirstDownNet or
    ''' StatsKeeper2 skip the penalty check at the end.
    ''' </summary>
    Public Sub OutcomeK()
        Dim I As Integer
        Dim J As Integer
        Dim PositionD As String
        Dim Result As String
        Dim IsSpecialist As Boolean = False
        Dim WindPassModifier As Short
        Dim LineOK As String
        Dim LineOrderBC As Integer
        Dim X As Single
        Dim OnsideBonusModifier As Integer
        Dim OnsideDistance As Integer
        Dim XStr As String

        ' Possession is stamped before any branch, so the early exits also record the receiving
        ' team.
        StatsBritero.Stats.STPossession = GlobalBritero.OffensiveTeam

        'GET RID OF THIS
        GlobalBritero.OldYardLine = GlobalBritero.YardLine

        'RANDOMIZE

        VB.Randomize()

        'FIELD POSITION FOR ONSIDE KICKS
        OnsideBonusModifier = VB.Int(5 * VB.Rnd(1) + 1)
        ' Value from 0 to 9 that is added to almost every kick distance below, so a kick with a
        ' base of 40 lands 40 to 49 yards away before wind.
        OnsideDistance = VB.Int(10 * VB.Rnd(1))

        'FOR ONSIDE KICKS
        GlobalBritero.D6 = VB.Int(VB.Rnd(1) * 6 + 1) + VB.Int(VB.Rnd(1) * 6 + 1)

        GlobalBritero.PlayType = "K"

        Me.lblSpeedSetting.Text = "Normal"

        GlobalBritero.DefCover = 0

        'TEMP
        GlobalBritero.Down = 1
        ' Down and distance are reset so the receiving team starts at first and ten, whatever the
        ' prior play left.
        GlobalBritero.ToGo = 10

        'DECIDE WHO KICKED OFF....ALSO RESOLVED DOUBLE POSITION ALL AROUND SPECIALISTS
        GlobalBritero.Kicker = GlobalBritero.DefenseNumber(10)

        Try
            ' The XPath index is the player's number inside PLAYERDATA. A missing node throws, and
            ' the Catch then treats the kicker as a non-specialist.
            PositionD = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.Kicker & "]/SECONDARYPOSITION").InnerText.Trim

            ' Kicker was just copied from DefenseNumber(10), so a secondary position of P or K
            ' marks the kicker as a specialist.
            If PositionD = "P" Then
                If GlobalBritero.DefenseNumber(10) = GlobalBritero.Kicker Then
                    IsSpecialist = True
                End If
            ElseIf PositionD = "K" Then
                If GlobalBritero.DefenseNumber(10) = GlobalBritero.Kicker Then
                    IsSpecialist = True
                End If
            Else
                IsSpecialist = False
            End If
        Catch ex As Exception
            IsSpecialist = False
        End Try

        Select Case PlayBritero.PlayCurrentRecord

            Case 301 'NORMAL
                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "The kickoff will be by " & GlobalBritero.DefenseName(10) & "." & vbCrLf

                ' The first lookup reads column COLUMNE. For a specialist a second read from
                ' COLUMNE2 replaces it.
                Result = TheStuff.FindResultNumber(GlobalBritero.Kicker, xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.Kicker & "]/COLUMNE").InnerText.Trim, GlobalBritero.D6)
                If IsSpecialist = True Then
                    Result = TheStuff.FindResultNumber(GlobalBritero.Kicker, xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.Kicker & "]/COLUMNE2").InnerText.Trim, GlobalBritero.D6)
                End If
                ' The result code is kept globally, and the Select below maps it to a distance.
                GlobalBritero.ResultNumber = Result

                If Result = "70" Or PlayBritero.PlayCurrentRecord = 302 And GlobalBritero.D6 = 12 Or PlayBritero.PlayCurrentRecord = 303 And GlobalBritero.D6 > 10 Then
' Shared target of the 302 and 303 GoTo jumps, so out-of-bounds kickoffs from those records follow
' the same penalty path.
KickedOutOfBounds:
                    ' Play-by-play is replaced rather than appended, which drops the kicker
                    ' announcement.
                    GlobalBritero.PlayByPlay = "Ball is kicked out of bounds. "
                    GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/KKOB").InnerText.Trim)
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.PenaltyYards.ToString & " yard penalty from spot of kick."
                    I = 0
                    If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
                        ' The KKOB penalty moves the ball toward lower yard numbers when the home
                        ' team receives and toward higher ones otherwise, the same direction the
                        ' kick distance is applied below.
                        GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.PenaltyYards
                    Else
                        GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.PenaltyYards
                    End If
                    GlobalBritero.KOReturner = 0
                    GlobalBritero.KOReturnResult = 0
                    StatsBritero.Stats.STKOReturnResult = "ob"
                    PlayBritero.PlayCurrentRecord = 998

                    ' With the re-kick option on, situation 100 is set and the enforced yardage
                    ' grows with each consecutive out-of-bounds kick. A KKOB of 5 on the second
                    ' kick in a row gives a PenaltyEnforcedKO of 10.
                    If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/KKOBREKICK").InnerText.Trim = "Y" Then
                        GlobalBritero.CommandButtonSituation = 100
                        TimesKickedOB = TimesKickedOB + 1
                        PenaltyEnforcedKO = GlobalBritero.PenaltyYards * TimesKickedOB
                    Else
                        GlobalBritero.CommandButtonSituation = 1
                    End If
                    GlobalBritero.TimeUsed = 0
                    GlobalBritero.TimeUsedHuddle = 0
                    ' FirstDownNet runs and the routine leaves, so no runback, touchback test or
                    ' final penalty check happens.
                    FirstDownNet()
                    Exit Sub
                End If

                ' A kick that stays in bounds resets the consecutive out-of-bounds count.
                TimesKickedOB = 0
                ' Wind applies only to normal kicks and only when Weather(3) is 1. The sign of
                ' WindFactor depends on which team receives and on HomeTeamWind, so the same wind
                ' shortens one side's kicks and lengthens the other's.
                If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
                    If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
                        If HomeTeamWind = "WITH" And Weather(3) = 1 Then WindPassModifier = -WindFactor
                        If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then WindPassModifier = WindFactor
                    Else
                        If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then WindPassModifier = -WindFactor
                        If HomeTeamWind = "WITH" And Weather(3) = 1 Then WindPassModifier = WindFactor
                    End If
                End If
                ' Each result code sets the kick distance I. For example, "51" with an
                ' OnsideDistance of 4, no wind and an OnsideBonusModifier of 2 gives 50 + 4 = 54,
                ' then 59 after the bonus.
                Select Case Result
                    Case "11" 'SB
                        I = 10 + OnsideDistance + WindPassModifier
                    Case "21" '20
                        I = 20 + OnsideDistance + WindPassModifier
                    Case "31" '30
                        I = 30 + OnsideDistance + WindPassModifier
                    Case "41" '40
                        I = 40 + OnsideDistance + WindPassModifier
                    Case "51" '50
                        I = 50 + OnsideDistance + WindPassModifier
                        If (OnsideBonusModifier <= 3) Then
                            I = I + 5
                        End If
                    Case "61" '30
                        I = 60 + OnsideDistance + WindPassModifier
                    Case "70" 'OB
                        GlobalBritero.PlayByPlay = "Ball is kicked out of bounds. "

                        GlobalBritero.PenaltyYards = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/KKOB").InnerText.Trim)
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & GlobalBritero.PenaltyYards.ToString & " yard penalty from spot of kick."

                        I = 0

                        If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
                            GlobalBritero.YardLine = GlobalBritero.YardLine - GlobalBritero.PenaltyYards
                        Else
                            GlobalBritero.YardLine = GlobalBritero.YardLine + GlobalBritero.PenaltyYards
                        End If

                        GlobalBritero.KOReturner = 0
                        GlobalBritero.KOReturnResult = 0
                        StatsBritero.Stats.STKOReturnResult = "ob"
                        PlayBritero.PlayCurrentRecord = 998

                        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/PENALTY/KKOBREKICK").InnerText.Trim = "Y" Then
                            GlobalBritero.CommandButtonSituation = 100
                            PenaltyEnforcedKO = GlobalBritero.PenaltyYards
                        Else
                            GlobalBritero.CommandButtonSituation = 1
                        End If
                        GlobalBritero.TimeUsed = 0
                        GlobalBritero.TimeUsedHuddle = 0
                        FirstDownNet()
                        Exit Sub
                    Case "71" 'TB
                        I = 70 + OnsideDistance + WindPassModifier
                    Case "72" 'ISB
                        ' This code ignores the random distance and the wind and is always 85
                        ' yards.
                        I = 85
                    Case "81" '20
                        I = 80 + OnsideDistance + WindPassModifier
                    Case "88" 'MB (Should not happen)
                    Case "90" 'SB
                        I = OnsideDistance + WindPassModifier
                    Case "91" '20
                        I = 90 + OnsideDistance + WindPassModifier
                    Case Else
                        ' Any unlisted code picks 50, 40 or 30 yards with equal chance, plus the
                        ' random distance and the wind.
                        X = VB.Int(VB.Rnd(1) * 3 + 1)

                        If X = 1 Then
                            I = 50 + OnsideDistance + WindPassModifier
                        ElseIf X = 2 Then
                            I = 40 + OnsideDistance + WindPassModifier
                        ElseIf X = 3 Then
                            I = 30 + OnsideDistance + WindPassModifier
                        End If
                End Select

            Case 302 'INSIDE
                ' An inside kick goes out of bounds only on a D6 of 12, one chance in 36.
                If GlobalBritero.D6 = 12 Then GoTo KickedOutOfBounds
                ' A D20 of 18 gives a 20-yard kick and any other value gives 10, each plus 0 to 9
                ' yards.
                Select Case GlobalBritero.D20
                    Case 18
                        I = 20 + OnsideDistance
                    Case Else
                        I = 10 + OnsideDistance
                End Select

            Case 303 'OUTSIDE
                ' An outside kick goes out of bounds on a D6 of 11 or 12, three chances in 36.
                If GlobalBritero.D6 > 10 Then GoTo KickedOutOfBounds
                Select Case GlobalBritero.D20
                    ' The listed D20 values give 40 or 30 yards and the rest give 50, each plus
                    ' the random distance. No wind applies to 302 or 303.
                    Case 1, 2, 8, 9, 10, 11
                        I = 40 + OnsideDistance
                    Case 19, 20
                        I = 30 + OnsideDistance
                    Case Else
                        I = 50 + OnsideDistance
                End Select
                ' When the attacked zone is above 7 and the carrier's defensive zone differs from
                ' it, slot 10 becomes the carrier and the kick gains 20 more yards.
                If GlobalBritero.AttackedZone > 7 And GlobalBritero.DZone(GlobalBritero.Carrier) <> GlobalBritero.AttackedZone Then
                    GlobalBritero.Carrier = 10
                    I = I + 20
                End If

        End Select

        'MOVE BALL AND DRAW OUT NUMBERS

        If GlobalBritero.OffensiveTeam = Me.lblHome.Text Then
            ' Val converts YardLine before the kick distance is applied. When the home team
            ' receives, the ball moves down the numbers.
            GlobalBritero.YardLine = Val(GlobalBritero.YardLine) - I
        Else
            GlobalBritero.YardLine = Val(GlobalBritero.YardLine) + I
        End If

        If (50 - (Math.Abs(50 - Val(GlobalBritero.YardLine)))) <= -5 Or (50 - (Math.Abs(50 - Val(GlobalBritero.YardLine)))) <= -3 And VB.Int(VB.Rnd(1) * 5) > 0 Then
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & "Touchback. "
            ' When the home team receives it takes TouchbackKickoff as the yard line; the visitor
            ' gets the mirror, 100 minus that value.
            If GlobalBritero.OffensiveTeam = Me.lblHome.Text Then GlobalBritero.YardLine = GameOptionsBritero.GameOption.TouchbackKickoff
            If GlobalBritero.OffensiveTeam = Me.lblVisitor.Text Then GlobalBritero.YardLine = 100 - GameOptionsBritero.GameOption.TouchbackKickoff
            GlobalBritero.ReturnYards = 0
            GlobalBritero.TimeUsed = 0
            GlobalBritero.TimeUsedHuddle = 0 'NEW
            StatsBritero.Stats.STKOReturner = CStr(0)
            GlobalBritero.KOReturner = 0
            StatsBritero.Stats.STKOReturnResult = "tb"
            GlobalBritero.CommandButtonSituation = 1
            ' Stats are written and the routine exits, skipping the runback.
            StatsKeeper2()
            Exit Sub
        End If

        ' A yard line above 50 is treated as the visitor's half. The printed number is the
        ' distance to the nearer goal, so YardLine 70 reads as the 30.
        If Val(GlobalBritero.YardLine) > 50 Then
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Ball is kicked to the " & Me.lblVisitor.Text.Trim & " " & Str(50 - (Math.Abs(Val(GlobalBritero.YardLine) - 50))) & " yard line. " & vbCrLf
        Else
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "Ball is kicked to the " & Me.lblHome.Text.Trim & " " & Str(50 - (Math.Abs(Val(GlobalBritero.YardLine) - 50))) & " yard line. " & vbCrLf
        End If

        ' The landing spot becomes the reference point the return is measured from.
        GlobalBritero.OldYardLine = GlobalBritero.YardLine

        ' Inside kicks skip the runback and go to the onside recovery branch.
        If Val(PlayBritero.PlayCurrentRecord) <> 302 Then
            'GET RID OF BLOCKED KICKS FROM THIS
            Identify()

            'DRAW RUNBACK
            GlobalBritero.BC = Trim(GlobalBritero.OffenseName(GlobalBritero.Carrier))
            ' Player indexes are folded back toward the lineup slots: 11 becomes 10, and values of
            ' 20 or more drop by 20.
            If GlobalBritero.DefPlayer = 11 Then
                GlobalBritero.DefPlayer = 10
            End If
            If GlobalBritero.DefPlayer >= 20 Then
                GlobalBritero.DefPlayer = GlobalBritero.DefPlayer - 20
            End If
            If GlobalBritero.OffPlayer = 11 Then
                GlobalBritero.OffPlayer = 10
            End If
            If GlobalBritero.OffPlayer >= 20 Then
                GlobalBritero.OffPlayer = GlobalBritero.OffPlayer - 20
            End If

            ' The matchup goes to the returner when D10 is no more than the points margin. With
            ' OffensePoints 7 and DefensePoints 4, a D10 of 3 or less lets the returner's KRLETTER
            ' and long-run figures drive Runback. Otherwise the coverage player's KCLETTER is
            ' used, with a fixed LineOK of "21" and LineOrderBC of 2.
            If GlobalBritero.D10 <= GlobalBritero.OffensePoints - GlobalBritero.DefensePoints Then
                GlobalBritero.WinningPlayer = GlobalBritero.OffenseNumber(GlobalBritero.DefPlayer)
                XStr = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(GlobalBritero.Carrier) & "]/KRLETTER").InnerText.Trim
                LineOK = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(GlobalBritero.Carrier) & "]/KRLONG").InnerText.Trim
                ' The XML text is converted to Integer implicitly because Option Strict is off.
                LineOrderBC = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(GlobalBritero.Carrier) & "]/KRLONGFREQ").InnerText.Trim
                Me.lblOStar.Visible = True
                Me.lblDStar.Visible = False
            Else
                GlobalBritero.WinningPlayer = GlobalBritero.DefenseNumber(GlobalBritero.OffPlayer)
                XStr = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(GlobalBritero.DefPlayer) & "]/KCLETTER").InnerText.Trim
                LineOrderBC = 2
                LineOK = "21"
                Me.lblOStar.Visible = False
                Me.lblDStar.Visible = True
            End If

            ' The labels show the matchup names with each side's points.
            Me.lblOffenseMatch.Text = GlobalBritero.OffenseName(GlobalBritero.DefPlayer).Trim & " " & GlobalBritero.OffensePoints.ToString
            Me.lblDefenseMatch.Text = GlobalBritero.DefenseName(GlobalBritero.OffPlayer).Trim & " " & GlobalBritero.DefensePoints.ToString


            GlobalBritero.KOReturner = GlobalBritero.OffenseNumber(GlobalBritero.Carrier)
            ' Runback sets ReturnYards, which the goal-line checks below and KOReturnResult then
            ' use.
            Runback(XStr, LineOK, LineOrderBC)
            GlobalBritero.TimeUsedHuddle = 0
            GlobalBritero.TimeUsed = 1
            If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
                ' A return that would still end behind the home team's goal line becomes a
                ' touchback at the kickoff touchback spot.
                If Val(GlobalBritero.YardLine) + GlobalBritero.ReturnYards < 1 Then 'AUTOMATIC DOWN BALL TO KEEP FROM DEFENSIVE SCORE
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & GlobalBritero.OffenseName(GlobalBritero.Carrier) & " elects not to bring the ball out." & vbCrLf & "Touchback."
                    GlobalBritero.YardLine = GameOptionsBritero.GameOption.TouchbackKickoff
                    GlobalBritero.YardageGained = 0
                    GlobalBritero.KOReturner = 0
                    GlobalBritero.ReturnYards = 0
                    GlobalBritero.KOReturnResult = 0
                    StatsBritero.Stats.STKOReturnResult = "tb"
                    GlobalBritero.CommandButtonSituation = 1
                    StatsKeeper2()
                End If
            Else
                ' Mirror check for the visitor: a spot beyond 99 is behind its goal line, so the
                ' ball goes to 100 minus TouchbackKickoff.
                If GlobalBritero.YardLine - GlobalBritero.ReturnYards > 99 Then 'AUTOMATIC DOWN BALL TO KEEP FROM DEFENSIVE SCORE
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & vbCrLf & GlobalBritero.OffenseName(GlobalBritero.Carrier) & " elects not to bring the ball out." & vbCrLf & "Touchback."
                    GlobalBritero.YardLine = 100 - GameOptionsBritero.GameOption.TouchbackKickoff
                    GlobalBritero.YardageGained = 0
                    GlobalBritero.KOReturner = 0
                    GlobalBritero.ReturnYards = 0
                    GlobalBritero.KOReturnResult = 0
                    StatsBritero.Stats.STKOReturnResult = "tb"
                    GlobalBritero.CommandButtonSituation = 1
                    StatsKeeper2()
                End If
            End If
            ' After a forced touchback ReturnYards is 0, so the recorded result is 0.
            GlobalBritero.KOReturnResult = GlobalBritero.ReturnYards
        Else 'SPECIAL ISB FORMATION
            ' A D6 of 3, 4 or 5 (nine chances in 36) gives the kicking team the ball outright.
            ' Possession flips, and a KOReturnResult of 999 marks the recovery.
            If GlobalBritero.D6 >= 3 And GlobalBritero.D6 <= 5 Then
                If GlobalBritero.OffensiveTeam = Me.lblHome.Text Then
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Onside kick...recovered by " & Me.lblVisitor.Text & "! "
                    GlobalBritero.KOReturnResult = 999
                    GlobalBritero.OffensiveTeam = Me.lblVisitor.Text
                Else
                    GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Onside kick...recovered by " & Me.lblHome.Text & "! "
                    GlobalBritero.KOReturnResult = 999
                    GlobalBritero.OffensiveTeam = Me.lblHome.Text
                End If
            Else
                ' Otherwise the formation is moved and a defender covering the attacked zone is
                ' searched for, with 11 meaning none was found.
                MoveOffense()

                GlobalBritero.DefPlayer = 11

                ' The loop keeps the last matching slot. Zones above 7 also match a defender one
                ' zone below, and zones 8, 14 and 11 accept the extra zones listed.
                For J = 0 To 10
                    If GlobalBritero.DZone(J) = GlobalBritero.AttackedZone Then GlobalBritero.DefPlayer = J
                    If GlobalBritero.AttackedZone > 7 And GlobalBritero.AttackedZone = GlobalBritero.DZone(J) + 1 Then GlobalBritero.DefPlayer = J
                    If GlobalBritero.AttackedZone = 8 And (GlobalBritero.DZone(J) = 8 Or GlobalBritero.DZone(J) = 23) Then GlobalBritero.DefPlayer = J
                    If GlobalBritero.AttackedZone = 14 And (GlobalBritero.DZone(J) = 14 Or GlobalBritero.DZone(J) = 24) Then GlobalBritero.DefPlayer = J
                    If GlobalBritero.AttackedZone = 11 And (GlobalBritero.DZone(J) = 10 Or GlobalBritero.DZone(J) = 11 Or GlobalBritero.DZone(J) = 12) Then GlobalBritero.DefPlayer = J
                Next J

                ' If no covering defender is found, the kicking team recovers and possession
                ' flips; if one is found, the receiving team keeps the ball.
                If GlobalBritero.DefPlayer = 11 Then
                    If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Onside kick...recovered by " & Me.lblVisitor.Text.Trim & "! "
                        GlobalBritero.KOReturnResult = 999
                        GlobalBritero.OffensiveTeam = Me.lblVisitor.Text.Trim
                    Else
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Onside kick...recovered by " & Me.lblHome.Text.Trim & "! "
                        GlobalBritero.KOReturnResult = 999
                        GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim
                    End If
                Else
                    If GlobalBritero.OffensiveTeam = Me.lblHome.Text.Trim Then
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Onside kick...recovered by " & Me.lblHome.Text.Trim & "! "
                    Else
                        GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Onside kick...recovered by " & Me.lblVisitor.Text.Trim & "! "
                    End If
                End If

            End If

            ' Every onside outcome clears the return, sets TimeUsed to 1, starts a first and ten,
            ' and sets Carrier to 11 before the search below.
            GlobalBritero.ReturnYards = 0
            GlobalBritero.TimeUsedHuddle = 0
            GlobalBritero.TimeUsed = 1
            GlobalBritero.Carrier = 11

            GlobalBritero.Down = 1
            GlobalBritero.ToGo = 10

            ' On a D20 of 15 or more, unless the kicking team already recovered, the receiving
            ' player in the attacked zone runs the ball back using the letter "S".
            If GlobalBritero.D20 >= 15 And GlobalBritero.KOReturnResult <> 999 Then '20 OUT OF DEFENSIVE ZONE
                For J = 0 To 10
                    If GlobalBritero.DZone(J) = GlobalBritero.AttackedZone Then
                        GlobalBritero.Carrier = J
                    End If
                Next
                If GlobalBritero.Carrier < 11 Then
                    GlobalBritero.WinningPlayer = GlobalBritero.OffenseNumber(GlobalBritero.Carrier)
                    GlobalBritero.BC = Trim(GlobalBritero.OffenseName(GlobalBritero.Carrier))
                    XStr = "S"
                    LineOK = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(GlobalBritero.Carrier) & "]/KRLONG").InnerText.Trim
                    LineOrderBC = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(GlobalBritero.Carrier) & "]/KRLONGFREQ").InnerText.Trim
                    Me.lblOStar.Visible = True
                    Me.lblDStar.Visible = False
                    GlobalBritero.KOReturner = GlobalBritero.OffenseNumber(GlobalBritero.Carrier)
                    Runback(XStr, LineOK, LineOrderBC)
                    GlobalBritero.KOReturnResult = GlobalBritero.ReturnYards
                Else
                    ' If no player is in the zone, Carrier stays at 11 and is then reset to 0.
                    GlobalBritero.Carrier = 0
                End If
            End If

        End If

        ' A pending penalty is handed to PenltyNet. Otherwise situation 1 is set, unless an
        ' earlier step chose 100, 101 or 999.
        If GlobalBritero.PenaltyOnPlay = "Yes" Then
            PenltyNet()
        Else
            If GlobalBritero.CommandButtonSituation <> 100 And GlobalBritero.CommandButtonSituation <> 101 And GlobalBritero.CommandButtonSituation <> 999 Then GlobalBritero.CommandButtonSituation = 1
        End If

    End Sub
End Class
