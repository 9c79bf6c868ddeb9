' Picks the computer-coached offense's call for one snap. It reads game state from GlobalBritero,
' the score and speed labels, and the xmlStats, xmlHCoach and xmlVCoach documents, and writes its
' choice back into GlobalBritero and PlayBritero. It first settles the tempo label and may spend
' or hold a timeout and return early; then it chooses between a field goal (handed to FieldGoal),
' a punt (a fixed formation passed through InitialzOffense) and a scrimmage play. For a scrimmage
' play it draws a formation from six weights, calls InitialzOffense, draws one of six run or pass
' types, draws a ball-carrier slot, and draws a record from that formation's 50-record block of
' the play file, loosening the match rules until a record turns up. Every step is written twice,
' once against the home coach document and once against the visitor's, with field positions
' mirrored so both sides count the same direction.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works for the side named in GlobalBritero.OffensiveTeam: the offense is the home side when
    ''' that name equals the trimmed home label, otherwise the visitor. It returns nothing. Its
    ''' results land in GlobalBritero (formation, package, timeouts, WinningPlayer, PlayType,
    ''' CommandButtonSituation, DefenseReady), in PlayBritero (PlayCurrentRecord and the loaded Pla
    ''' record), and in the speed and timeout labels. It has early exits for timeouts, field goals
    ''' and punts, and only the last path reaches the play-record search.
    ''' </summary>
    Sub CoachOffense()
        ' Starts False and turns True when the clock and down allow a kick. After the random
        ' FGINDEX roll it holds that roll's outcome, and only the band tests that set PuntFlag
        ' read it.
        Dim FGFlag As Boolean
        ' Holds "F" for a kick attempt, "U" for a punt, or stays empty to run a play. Some paths
        ' never assign it, and VB string comparison treats Nothing as equal to "", so an
        ' unassigned flag acts like "" in every test below.
        Dim PuntFlag As String
        ' Reused counters. X also marks whether usage weights were found for the ball-carrier draw
        ' and later serves as the record number in the play-file loops. B is first a roster index
        ' and later a random draw.
        Dim X, Z, B As Short
        Dim NewFormation As Short
        Dim HuddleFlag As Boolean

        ' The six formation weights, in the order they are summed for the draw. They are filled
        ' from the PRO, TE2, I, WR3, WR4 and ACE elements, and they select formations 1, 3, 4, 6,
        ' 5 and 2 with packages 1, 2, 2, 3, 4 and 5.
        Dim LineTime As Short
        Dim BackFieldTime As Short
        Dim Linemen As Short
        Dim BackFieldMen As Short
        Dim RemTime As Short
        Dim PuntTime As Short

        ' Per-slot work arrays for the ball-carrier draw, indexed 0 to 5. TempDefPFNum holds each
        ' slot's player number from GlobalBritero.OffenseNumber, TempPFNum holds run weights and
        ' TempDefPFNum2 holds pass weights; indexes above 5 are never touched.
        Dim TempDefPFNum(100) As Short
        Dim TempPFNum(100) As Short
        Dim TempDefPFNum2(100) As Short
        ' RunningPackage collects candidate play-record numbers from index 1 upward, and
        ' RunPercent holds their PLAYPCT weights at the same index. Candidates always come from
        ' one 50-record formation block, so a count never passes 50 and the 0 to 50 arrays hold
        ' every match.
        Dim RunningPackage(50) As Short
        Dim RunPercent(50) As Short
        Dim TotalPFNum As Short

        Dim PercentTotal As Short
        Dim NumberBRec As Short
        ' Set from the RUNINDEX game option divided by 50 and used only to scale the three run
        ' weights in quarters 1 and 3. For example, an option value of 25 gives 0.5, a 50% boost.
        Dim RunIndex As Single
        Dim HurryUpFlag As Boolean

        ' ScoreDiff is the offense's lead and is negative when trailing. YardLineIndex is a field
        ' band from 0 to 5 that rises as the offense advances. YardLineIndex2 is the offense's
        ' yard line on a 0 to 100 scale that runs the same direction for both sides.
        Dim ScoreDiff As Short
        Dim YardLineIndex As Short
        Dim YardLineIndex2 As Short
        Dim FGrange As Short
        Dim TempPlayNum As Short
        Dim TempRating As Short
        Dim WindModifier As Short
        ' A scratch Short reused for the GO4THDOWN setting, the second-down DEFINITION threshold,
        ' the total of the play-type weights and the ball-carrier roll. Each use assigns it before
        ' reading it.
        Dim TempGo4thDo As Short
        Dim NoHuddleCall As String
        ' The DOWNDATA position, 1 to 6, derived from down and distance. Every formation and
        ' play-type lookup in the coach document is keyed on it.
        Dim TempDown As Short
        ' Declared Short but assigned from XML text. Under Option Strict Off the text is converted
        ' to a number on assignment, and later products with fractional factors are rounded back
        ' to whole values when stored.
        Dim TempRun1, TempRun2, TempRun3 As Short
        Dim TempPass1, TempPass2, TempPass3 As Short
        Dim TempType As String
        ' The offensive slot, 0 to 5, drawn as ball carrier. Play records must match it in
        ' BallCarrier1 during the first search passes.
        Dim TempPF2 As Short

        'Determines How Risky playcalling gets later in the game
        RunIndex = Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/RUNINDEX").InnerText.Trim) / 50
        ' Home offense. Example: a home score of 17 against a visitor score of 10 gives ScoreDiff
        ' 7, while the visitor branch would give -7 for the same scores.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ScoreDiff = CShort(Val(lblHTotalScore.Text) - Val(lblVTotalScore.Text))
            HuddleFlag = False

            ' HuddleFlag only records that the offense still has at least one timeout. Together
            ' with HurryUpFlag it decides whether the timeout block below runs.
            If GlobalBritero.HTimeouts > 0 Then
                HuddleFlag = True
            End If

            ' Home bands by raw YardLine: 0 to 9 is band 0, 10 to 29 band 1, 30 to 59 band 2, 60
            ' to 79 band 3, 80 to 89 band 4, and 90 or more band 5. Example: YardLine 65 falls in
            ' band 3.
            Select Case GlobalBritero.YardLine
                Case Is < 10
                    YardLineIndex = 0
                Case Is < 30
                    YardLineIndex = 1
                Case Is < 60
                    YardLineIndex = 2
                Case Is < 80
                    YardLineIndex = 3
                Case Is < 90
                    YardLineIndex = 4
                Case Else
                    YardLineIndex = 5
            End Select
            ' For the home side the raw yard line already runs in the offense's direction, so it
            ' is copied unchanged.
            YardLineIndex2 = CShort(GlobalBritero.YardLine)
        Else
            ScoreDiff = CShort(Val(lblVTotalScore.Text) - Val(lblHTotalScore.Text))

            HuddleFlag = False
            If GlobalBritero.VTimeouts > 0 Then
                HuddleFlag = True
            End If

            ' Visitor bands mirror the home ones from the other end: above 90 is band 0, 71 to 90
            ' band 1, 41 to 70 band 2, 21 to 40 band 3, 11 to 20 band 4, and 10 or less band 5.
            ' Example: visitor YardLine 35 gives band 3, as home YardLine 65 does.
            Select Case GlobalBritero.YardLine
                Case Is > 90
                    YardLineIndex = 0
                Case Is > 70
                    YardLineIndex = 1
                Case Is > 40
                    YardLineIndex = 2
                Case Is > 20
                    YardLineIndex = 3
                Case Is > 10
                    YardLineIndex = 4
                Case Else
                    YardLineIndex = 5
            End Select
            ' Flipping to 100 - YardLine lets the red-zone and backed-up tests below use one
            ' formula for both sides. A visitor YardLine of 35 becomes 65.
            YardLineIndex2 = CShort(100 - GlobalBritero.YardLine)
        End If

        ' Second-quarter tempo, considered only when TimeUsedHuddle is positive. HurryUpFlag is
        ' raised on downs 1 to 3 with under 120 seconds left in band 2 or better, or on fourth
        ' down with under 30 seconds left in band 3 or better. A raised flag switches the speed
        ' label to the hurry-up text.
        If GlobalBritero.TimeUsedHuddle > 0 And GlobalBritero.Quarter = 2 Then
            If GlobalBritero.Down <= 3 And GlobalBritero.TimeRemaining < 120 And YardLineIndex >= 2 Then HurryUpFlag = True
            If GlobalBritero.Down <= 3 And GlobalBritero.TimeRemaining < 60 And YardLineIndex >= 2 Then HurryUpFlag = True
            If GlobalBritero.Down = 4 And GlobalBritero.TimeRemaining < 30 And YardLineIndex >= 3 Then HurryUpFlag = True

            If HurryUpFlag = True Then
                If lblSpeedSetting.Text <> "HurryUp" Then
                    lblSpeedSetting.Text = "HurryUp."
                End If
            End If

            ' With no hurry-up, under 200 seconds and still in band 0 or 1, the label becomes
            ' SlowDown and overrides any earlier tempo text.
            If HurryUpFlag = False And GlobalBritero.TimeRemaining < 200 And YardLineIndex < 2 Then
                lblSpeedSetting.Text = "SlowDown"
            End If
        ElseIf GlobalBritero.TimeUsedHuddle > 0 And GlobalBritero.Quarter >= 4 Then
            ' Fourth quarter and overtime, again only with a positive TimeUsedHuddle. Trailing
            ' under 200 seconds with TimeUsedHuddle above 1, or tied on first or second down in
            ' band 2 or better under the same limits, raises HurryUpFlag. This branch sets only
            ' the flag; the next block handles the label.
            If GlobalBritero.TimeRemaining < 200 And ScoreDiff < 0 And GlobalBritero.TimeUsedHuddle > 1 Then HurryUpFlag = True
            If GlobalBritero.TimeRemaining < 200 And ScoreDiff = 0 And GlobalBritero.TimeUsedHuddle > 1 And GlobalBritero.Down <= 2 And YardLineIndex >= 2 Then HurryUpFlag = True
            ' Under 60 seconds, any deficit raises the flag, as does a tie on first or second down
            ' outside band 0, with no TimeUsedHuddle condition.
            If GlobalBritero.TimeRemaining < 60 And ScoreDiff < 0 Then HurryUpFlag = True
            If GlobalBritero.TimeRemaining < 60 And ScoreDiff = 0 And YardLineIndex >= 1 And GlobalBritero.Down <= 2 Then HurryUpFlag = True
        End If

        ' Label rules for quarter 4 and later, applied whatever TimeUsedHuddle holds. A tied or
        ' trailing offense under 200 seconds before fourth down asks for hurry-up.
        If GlobalBritero.Quarter >= 4 Then
            If ScoreDiff <= 0 And GlobalBritero.TimeRemaining < 200 And GlobalBritero.Down < 4 Then
                If lblSpeedSetting.Text <> "HurryUp" Then
                    lblSpeedSetting.Text = "HurryUp."
                End If
            End If
            ' Any lead with under 300 seconds left sets SlowDown. This can't clash with the
            ' hurry-up rule above, which needs ScoreDiff of 0 or less.
            If ScoreDiff > 0 And GlobalBritero.TimeRemaining < 300 Then lblSpeedSetting.Text = "SlowDown"
        End If

        ' Timeout handling runs only when the offense has a timeout and HurryUpFlag was raised.
        ' Every path through it returns before any kick, punt or play is chosen.
        If HuddleFlag = True And HurryUpFlag = True Then
            ''''''Huddle checks
            If YardLineIndex >= 3 And ScoreDiff <= 0 And ScoreDiff >= -4 And GlobalBritero.TimeRemaining < 15 Then
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.HTimeouts <= 0 Then Exit Sub
                Else
                    If GlobalBritero.VTimeouts <= 0 Then Exit Sub
                End If
                ' Late and close in band 3 or better (tied or down by up to 4, under 15 seconds)
                ' the timeout is held rather than spent. TimeUsedHuddle becomes 10 and
                ' CommandButtonSituation 4, the same situation value the play-calling exits use.
                GlobalBritero.TimeUsedHuddle = 10
                GlobalBritero.CommandButtonSituation = 4
                Exit Sub
            End If
            If GlobalBritero.Down = 4 And YardLineIndex >= 3 Then
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    If GlobalBritero.HTimeouts <= 0 Then Exit Sub
                Else
                    If GlobalBritero.VTimeouts <= 0 Then Exit Sub
                End If
                ' Fourth down in band 3 or better gets the same treatment, also without charging a
                ' timeout.
                GlobalBritero.TimeUsedHuddle = 10
                GlobalBritero.CommandButtonSituation = 4
                Exit Sub
            End If


            ' Otherwise one timeout is charged to the offense and its label refreshed.
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                If GlobalBritero.HTimeouts <= 0 Then Exit Sub
                GlobalBritero.HTimeouts = CShort(GlobalBritero.HTimeouts - 1) : lblHTimeouts.Text = GlobalBritero.HTimeouts.ToString
            Else
                If GlobalBritero.VTimeouts <= 0 Then Exit Sub
                GlobalBritero.VTimeouts = CShort(GlobalBritero.VTimeouts - 1) : lblVTimeouts.Text = GlobalBritero.VTimeouts.ToString
            End If
            ' CommandButtonSituation 2 with TimeUsedHuddle reset to 0 is the state this timeout
            ' path hands back. No other exit uses 2.
            GlobalBritero.CommandButtonSituation = 2
            GlobalBritero.TimeUsedHuddle = 0
            Exit Sub
        End If

        '''''No Huddle Checks
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ' No-huddle tendency applies only while the label reads Normal. NOHUDDLE is read as
            ' text but compared with numeric Case values; under Option Strict Off the text is
            ' converted, so "1" matches Case 1. Any other setting leaves the label alone.
            If lblSpeedSetting.Text.Trim = "Normal" Then
                NoHuddleCall = xmlHCoach.SelectSingleNode("/COACHDATA/NOHUDDLE").InnerText.Trim
                Select Case NoHuddleCall
                    Case 1
                        ' Int(Rnd * 10) yields 0 to 9. Setting 1 switches to hurry-up only on 0, a
                        ' 10% chance.
                        Select Case VB.Int(VB.Rnd(1) * 10)
                            Case Is < 1
                                lblSpeedSetting.Text = "HurryUp."
                        End Select

                    Case 2
                        ' Setting 2 switches on 0 or 1, a 20% chance.
                        Select Case VB.Int(VB.Rnd(1) * 10)
                            Case Is < 2
                                lblSpeedSetting.Text = "HurryUp."
                        End Select
                End Select
            End If

        Else
            If lblSpeedSetting.Text.Trim = "Normal" Then
                ' The same tendency for the visiting coach, read from xmlVCoach.
                NoHuddleCall = xmlVCoach.SelectSingleNode("/COACHDATA/NOHUDDLE").InnerText.Trim
                Select Case NoHuddleCall
                    Case 1
                        Select Case VB.Int(VB.Rnd(1) * 10)
                            Case Is < 1
                                lblSpeedSetting.Text = "HurryUp."
                        End Select

                    Case 2
                        Select Case VB.Int(VB.Rnd(1) * 10)
                            Case Is < 2
                                lblSpeedSetting.Text = "HurryUp."
                        End Select
                End Select
            End If
        End If

        ''Checks to see if Should go for field goal
        If GlobalBritero.Down = 4 Then FGFlag = True

        ' Besides fourth down, the kick is also considered in the last 20 seconds of the second
        ' quarter, when tied or down by up to 3 in the last 20 seconds of the fourth, and in the
        ' last 30 seconds of any later quarter.
        If GlobalBritero.Quarter = 2 And GlobalBritero.TimeRemaining < 20 Then FGFlag = True

        If ScoreDiff <= 0 And ScoreDiff >= -3 And (GlobalBritero.Quarter = 4) And (GlobalBritero.TimeRemaining < 20) Then FGFlag = True

        If GlobalBritero.Quarter > 4 And GlobalBritero.TimeRemaining < 30 Then FGFlag = True

        ' A Touchdown value of 2 overrides every condition above. The kick-or-punt block is then
        ' skipped and PuntFlag stays unassigned.
        If GlobalBritero.Touchdown = 2 Then FGFlag = False

        ' FGrange sets the width of the kick roll: 40 when the FGINDEX option is the text
        ' GOALLINE, otherwise 30.
        If FGFlag = True Then

            If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/FGINDEX").InnerText.Trim = "GOALLINE" Then
                FGrange = 40
            Else
                FGrange = 30
            End If

            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                ' Home roll: a value from 1 to FGrange is compared with FGrange plus (100 -
                ' YardLine) times the numeric FGINDEX divided by 100. Val of GOALLINE is 0, so in
                ' that mode the bound is exactly 40 and every roll from 1 to 40 passes. With
                ' FGINDEX 10 at YardLine 70, the bound is 30 + 30 * 10 / 100 = 33 against rolls of
                ' 1 to 30.
                If VB.Int(VB.Rnd(1) * FGrange + 1) <= FGrange + (100 - GlobalBritero.YardLine) * Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/FGINDEX").InnerText.Trim) / 100 Then
                    FGFlag = True
                Else
                    FGFlag = False
                End If
            Else
                ' The visitor roll uses YardLine itself as the distance term, matching the
                ' mirrored field. At YardLine 30 with FGINDEX 10, the bound is 30 + 3 = 33.
                If VB.Int(VB.Rnd(1) * FGrange + 1) <= FGrange + (GlobalBritero.YardLine * Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/FGINDEX").InnerText.Trim) / 100) Then
                    FGFlag = True
                Else
                    FGFlag = False
                End If
            End If

            ' The band decides between punting, kicking and running a play. Bands 0 to 2 never try
            ' a kick: they default to a punt, whatever the roll gave.
            Select Case YardLineIndex
                Case 0, 1, 2
                    PuntFlag = "U"

                    ' In the fourth quarter, trailing with 120 seconds or less, or trailing by
                    ' more than 7 with 200 seconds or less, clears the punt so a play is run.
                    If GlobalBritero.TimeRemaining <= 120 And GlobalBritero.Quarter = 4 And ScoreDiff < 0 Then PuntFlag = ""
                    If GlobalBritero.TimeRemaining <= 200 And GlobalBritero.Quarter = 4 And ScoreDiff < -7 Then PuntFlag = ""
                    ' Any down before fourth also clears the punt. A late-half candidacy from a
                    ' low band therefore just runs a play.
                    If GlobalBritero.Down <> 4 Then PuntFlag = ""
                Case 3
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                        ' Band 3 looks up the kicker. A home offense takes the player number
                        ' stored at TEAMDATA[2]/PLATOONS[15]/PLATOON[11], and that player's FGLNG
                        ' becomes TempRating, which the range checks below treat as kicking range.
                        TempPlayNum = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PLATOONS[15]/PLATOON[11]").InnerText.Trim))
                        TempRating = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & TempPlayNum & "]/FGLNG").InnerText.Trim)
                    Else
                        ' A visiting offense reads the same platoon slot from TEAMDATA[1].
                        TempPlayNum = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLATOONS[15]/PLATOON[11]").InnerText.Trim))
                        TempRating = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & TempPlayNum & "]/FGLNG").InnerText.Trim)
                    End If

                    ' The rating must reach 50 minus the distance from midfield, and the kick roll
                    ' must have passed. Example: at YardLine 70 the bar is 50 - 20 = 30, so an
                    ' FGLNG of 35 sets "F"; at YardLine 60 the bar is 40.
                    If TempRating >= 50 - Math.Abs(50 - GlobalBritero.YardLine) And FGFlag = True Then
                        PuntFlag = "F"
                    End If

                    ' When no kick is chosen, fourth down means a punt unless a yard or less is
                    ' needed. A team trailing by more than 3 in the last 200 seconds of the fourth
                    ' quarter goes for it instead.
                    If PuntFlag <> "F" Then
                        If GlobalBritero.Down = 4 Then PuntFlag = "U"
                        If GlobalBritero.Down = 4 And GlobalBritero.ToGo <= 1 Then PuntFlag = ""
                        If GlobalBritero.TimeRemaining < 200 And GlobalBritero.Quarter = 4 And ScoreDiff < -3 Then PuntFlag = ""
                    Else
                        ' A chosen kick is still dropped when trailing by more than 3 late in the
                        ' fourth quarter, or when leading by more than 10 in its last 45 seconds.
                        If GlobalBritero.TimeRemaining < 200 And GlobalBritero.Quarter = 4 And ScoreDiff < -3 Then PuntFlag = ""
                        If GlobalBritero.TimeRemaining < 45 And GlobalBritero.Quarter = 4 And ScoreDiff > 10 Then PuntFlag = ""
                    End If
                ' Bands 4 and 5 kick when the roll passed, unless the offense trails by more than
                ' 3 in the last 150 seconds of the fourth quarter. The kicker's number and FGLNG
                ' load as in band 3. A failed roll leaves PuntFlag unassigned, so the offense runs
                ' a play; these bands never punt.
                Case 4, 5
                    If GlobalBritero.TimeRemaining < 150 And GlobalBritero.Quarter = 4 And ScoreDiff < -3 Then
                        PuntFlag = ""
                    Else
                        If FGFlag = True Then PuntFlag = "F"
                        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                            TempPlayNum = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PLATOONS[15]/PLATOON[11]").InnerText.Trim))
                            TempRating = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & TempPlayNum & "]/FGLNG").InnerText.Trim)
                        Else
                            TempPlayNum = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/PLATOONS[15]/PLATOON[11]").InnerText.Trim))
                            TempRating = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & TempPlayNum & "]/FGLNG").InnerText.Trim)
                        End If
                    End If
                    ' Whatever the branch above chose, a lead of more than 10 in the last 45
                    ' seconds of the fourth quarter cancels it.
                    If GlobalBritero.TimeRemaining < 45 And GlobalBritero.Quarter = 4 And ScoreDiff > 10 Then PuntFlag = ""
            End Select
        End If

        ' Roster scan over slots 1 to 100, so HomeNumber, VisitNumber and PlayerStatus are read at
        ' those indexes. The scan stops at the first slot that cancels the kick.
        If PuntFlag = "F" Then
            B = 1
            Do While B <= 100
                ' Home: a slot holding the kicker's number with a status other than "N" drops the
                ' kick when the ball is short of YardLine 75.
                If TempPlayNum = GlobalBritero.HomeNumber(B) And GlobalBritero.OffensiveTeam = lblHome.Text.Trim And GlobalBritero.PlayerStatus(B) <> "N" And GlobalBritero.YardLine < 75 Then
                    PuntFlag = ""
                    Exit Do
                End If
                ' Visitor: the same test drops the kick when the ball is beyond YardLine 25, the
                ' mirror of the home limit.
                If TempPlayNum = GlobalBritero.VisitNumber(B) And GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim And GlobalBritero.PlayerStatus(B) <> "N" And GlobalBritero.YardLine > 25 Then
                    PuntFlag = ""
                    Exit Do
                End If
                B = B + 1
            Loop
        End If

        ' A fourth-quarter or overtime lead of more than 21 with 200 seconds or less cancels the
        ' kick.
        If PuntFlag = "F" And GlobalBritero.Quarter >= 4 And ScoreDiff > 21 And GlobalBritero.TimeRemaining <= 200 Then
            PuntFlag = ""
        End If

        ' So does a lead of more than 10 with 60 seconds or less.
        If PuntFlag = "F" And GlobalBritero.Quarter >= 4 And ScoreDiff > 10 And GlobalBritero.TimeRemaining <= 60 Then
            PuntFlag = ""
        End If

        ' Past the fourth quarter, with OT2013(3) set and the score not level, neither a kick nor
        ' a punt is kept.
        If (PuntFlag = "F" Or PuntFlag = "U") And GlobalBritero.Quarter > 4 And ScoreDiff <> 0 And GlobalBritero.OT2013(3) Then
            PuntFlag = ""
        End If

        ''add wind coefficient
        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then
            ' Wind only counts when the WEATHER option is ON and Weather(3) equals 1. WindModifier
            ' is then +WindFactor or -WindFactor according to HomeTeamWind, and otherwise stays 0.
            ' The visitor branch applies the same mapping from HomeTeamWind.
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then WindModifier = WindFactor
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then WindModifier = -WindFactor

            Else
                If HomeTeamWind = "AGAINST" And Weather(3) = 1 Then WindModifier = -WindFactor
                If HomeTeamWind = "WITH" And Weather(3) = 1 Then WindModifier = WindFactor

            End If
        End If
        ' Kick decision: PlayType becomes "F" and WinningPlayer the kicker's number, and then
        ' range and game-state rules may clear PlayType again.
        If PuntFlag = "F" Then
            GlobalBritero.PlayType = "F"
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                GlobalBritero.WinningPlayer = TempPlayNum
                ' Home range check: the kick needs a YardLine of at least 100 minus (FGLNG +
                ' wind). Example: FGLNG 45 with wind +5 needs YardLine 50 or more, and with wind
                ' -5 it needs 60.
                If GlobalBritero.YardLine < (100 - (TempRating + WindModifier)) Then
                    GlobalBritero.PlayType = ""
                End If
                ' A home lead with the ball short of YardLine 67 and more than 20 seconds left
                ' also rules the kick out.
                If GlobalBritero.YardLine < 67 And ScoreDiff > 0 And GlobalBritero.TimeRemaining > 20 Then GlobalBritero.PlayType = ""
            Else
                GlobalBritero.WinningPlayer = TempPlayNum
                ' Visitor range check: the kick is dropped when YardLine exceeds FGLNG minus the
                ' wind term. Example: FGLNG 45 with WindModifier 5 allows YardLine 40 or less, and
                ' with -5 it allows 50 or less.
                If GlobalBritero.YardLine > (TempRating - WindModifier) Then
                    GlobalBritero.PlayType = ""
                End If

                ' The visitor form of the lead rule uses YardLine above 33.
                If GlobalBritero.YardLine > 33 And ScoreDiff > 0 And GlobalBritero.TimeRemaining > 20 Then GlobalBritero.PlayType = ""
            End If
            ' A kick that was ruled out becomes a punt when the offense is not trailing and needs
            ' more than 2 yards. Otherwise PlayType is empty and PuntFlag is not "U", so both the
            ' kick and the punt are skipped and the play-selection code runs.
            If GlobalBritero.PlayType = "" And ScoreDiff >= 0 And GlobalBritero.ToGo > 2 Then
                PuntFlag = "U"
            End If

            '''''
            If GlobalBritero.PlayType = "F" Then
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    ' When the kick survives, the coach's GO4THDOWN setting is read as a number
                    ' for the short-yardage rules below.
                    TempGo4thDo = CShort(Val(xmlHCoach.SelectSingleNode("/COACHDATA/GO4THDOWN").InnerText.Trim))
                Else
                    TempGo4thDo = CShort(Val(xmlVCoach.SelectSingleNode("/COACHDATA/GO4THDOWN").InnerText.Trim))
                End If
                Select Case TempGo4thDo
                    Case 1
                        ' Int(Rnd * 10 + 1) gives 1 to 10. Setting 1 clears the flag on 1 or 2
                        ' (20%), only when fewer than 3 yards are needed. Setting 3, or any value
                        ' other than 1 or 2, changes nothing.
                        Select Case VB.Int(VB.Rnd(1) * 10 + 1)
                            Case Is < 3
                                If GlobalBritero.ToGo < 3 Then PuntFlag = ""
                        End Select

                        ''if they need 3 or less yards to go, this will let go for it
                        If GlobalBritero.Down = 4 And GlobalBritero.ToGo <= 1 Then PuntFlag = ""
                        ' A deficit of 1 to 3 points puts "F" back after the short-yardage rules.
                        If ScoreDiff >= -3 And ScoreDiff < 0 Then PuntFlag = "F"
                    Case 2
                        Select Case VB.Int(VB.Rnd(1) * 10 + 1)
                            Case Is < 5
                                If GlobalBritero.ToGo < 3 Then PuntFlag = ""
                        End Select

                        ''if they need 3 or less yards to go, this will let go for it
                        If GlobalBritero.Down = 4 And GlobalBritero.ToGo <= 1 Then PuntFlag = ""
                        If ScoreDiff >= -3 And ScoreDiff < 0 Then PuntFlag = "F"

                    Case 3

                End Select
            End If

            ' With PlayType still "F", FieldGoal takes over and the method ends. Otherwise control
            ' falls through to the punt and play-selection steps.
            If GlobalBritero.PlayType = "F" Then FieldGoal()
            If GlobalBritero.PlayType = "F" Then Exit Sub

        End If

        ' Punt path. The GO4THDOWN setting gives a 20% (setting 1) or 40% (setting 2) chance to go
        ' for it with fewer than 3 yards to go, and fourth-and-1 also keeps the offense on the
        ' field.
        If PuntFlag = "U" Then
            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                ' TempGo4thDo is a Short, so the setting text is converted on assignment under
                ' Option Strict Off.
                TempGo4thDo = xmlHCoach.SelectSingleNode("/COACHDATA/GO4THDOWN").InnerText.Trim
            Else
                TempGo4thDo = xmlVCoach.SelectSingleNode("/COACHDATA/GO4THDOWN").InnerText.Trim
            End If
            Select Case TempGo4thDo
                Case 1
                    Select Case VB.Int(VB.Rnd(1) * 10 + 1)
                        Case Is < 3
                            If GlobalBritero.ToGo < 3 Then PuntFlag = ""
                    End Select

                    ''if they need 3 or less yards to go, this will let go for it
                    If GlobalBritero.Down = 4 And GlobalBritero.ToGo <= 1 And YardLineIndex > 2 Then PuntFlag = ""
                    ' Bands 0 to 2 always end back at "U", and so does any lead in quarter 4 or
                    ' later. The random and short-yardage go-for-it rules therefore only take
                    ' effect in band 3 or better while not leading.
                    If YardLineIndex < 3 Then PuntFlag = "U"
                    If GlobalBritero.Quarter >= 4 And ScoreDiff > 0 Then PuntFlag = "U"

                Case 2
                    Select Case VB.Int(VB.Rnd(1) * 10 + 1)
                        Case Is < 5
                            If GlobalBritero.ToGo < 3 Then PuntFlag = ""
                    End Select

                    ''if they need 3 or less yards to go, this will let go for it
                    If GlobalBritero.Down = 4 And GlobalBritero.ToGo <= 1 And YardLineIndex > 1 Then PuntFlag = ""
                    ' Setting 2 uses the same overrides, so its band-2 short-yardage rule is
                    ' replaced by the punt as well.
                    If YardLineIndex < 3 Then PuntFlag = "U"
                    If GlobalBritero.Quarter >= 4 And ScoreDiff > 0 Then PuntFlag = "U"

                Case 3

            End Select
            ' Past the fourth quarter with OT2013(3) set, a punt is never kept and a play is run
            ' instead.
            If PuntFlag = "U" And GlobalBritero.Quarter > 4 And GlobalBritero.OT2013(3) Then
                PuntFlag = ""
            End If

            ' A confirmed punt resets the label to Normal and sets OFormation 15 and OPackage 14
            ' before calling InitialzOffense.
            If PuntFlag = "U" Then
                lblSpeedSetting.Text = "Normal"
                GlobalBritero.OFormation = 15
                GlobalBritero.OPackage = 14
                ' It then returns with CommandButtonSituation 4 and DefenseReady 1, the same state
                ' the normal play exit leaves.
                InitialzOffense()
                GlobalBritero.CommandButtonSituation = 4
                GlobalBritero.DefenseReady = 1
                Exit Sub
            End If

        End If

        ''' End of Punt Flag Tests

        Select Case GlobalBritero.Down
            ' Maps down and distance to a DOWNDATA position. Down must be 1 to 4: any other value
            ' leaves TempDown at 0, and XPath positions start at 1, so DOWNDATA[0] would match no
            ' node.
            Case 1
                TempDown = 1
            Case 2
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    ' Second down reads its yardage threshold from the DEFINITION of DOWNDATA[2]
                    ' in the offense's coach document.
                    TempGo4thDo = CShort(Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[2]/DEFINITION").InnerText.Trim))
                Else
                    TempGo4thDo = CShort(Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[2]/DEFINITION").InnerText.Trim))
                End If
                ' Example: second and 9 with a DEFINITION of 6 gives TempDown 3, while second and
                ' 6 gives 2.
                If (GlobalBritero.ToGo > TempGo4thDo) Then
                    TempDown = 3
                Else
                    TempDown = 2
                End If
            Case 3, 4
                If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                    ' Third and fourth downs compare ToGo with DOWNDATA[5] and DOWNDATA[6].
                    ' Example: with values 2 and 7, third and 1 gives 5, third and 10 gives 6, and
                    ' third and 5 gives 4.
                    If GlobalBritero.ToGo <= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[5]/DEFINITION").InnerText.Trim) Then
                        TempDown = 5
                        'Last 5 is used to see if team should pass or run on 3rd down passing or running.
                    ElseIf GlobalBritero.ToGo > Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[6]/DEFINITION").InnerText.Trim) Then
                        TempDown = 6
                    Else
                        TempDown = 4
                    End If
                Else
                    ' Visitor version of the same thresholds, read from xmlVCoach.
                    If GlobalBritero.ToGo <= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[5]/DEFINITION").InnerText.Trim) Then
                        TempDown = 5
                    ElseIf GlobalBritero.ToGo > Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[6]/DEFINITION").InnerText.Trim) Then
                        TempDown = 6
                    Else
                        TempDown = 4
                    End If
                End If
        End Select

        ' Home formation weights for this TempDown, read as numbers with Val so missing digits
        ' give 0.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            LineTime = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PRO").InnerText.Trim)
            BackFieldTime = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2").InnerText.Trim)
            Linemen = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/I").InnerText.Trim)
            BackFieldMen = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3").InnerText.Trim)
            RemTime = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4").InnerText.Trim)
            PuntTime = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACE").InnerText.Trim)
            ' DownSituationBrk(team, TempDown, 0) counts every call that reaches this point.
            ' Columns 2 and 1 below count red-zone and backed-up situations.
            DownSituationBrk(GlobalBritero.HomeTeam, TempDown, 0) = DownSituationBrk(GlobalBritero.HomeTeam, TempDown, 0) + 1

            ' Quarter adjustment. In quarter n, a lead of at least FQnA applies the A percentages,
            ' and a deficit of at least FQnB applies the B percentages. Case Else covers quarter 4
            ' and every later quarter.
            Select Case GlobalBritero.Quarter
                Case 1
                    ' Each adjustment adds pct / 100 of a weight to itself. For example, PROA 20
                    ' turns a LineTime of 30 into 36, and PROA -50 turns it into 15.
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ1A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        ' BackFieldTime takes the IA percentage of Linemen, and Linemen then takes
                        ' the TE2A percentage of the updated BackFieldTime, so these two lines
                        ' depend on their order. Example: TE2 20, I 40, IA 10 and TE2A 50 give 20
                        ' + 4 = 24, then 40 + 12 = 52.
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ1B").InnerText.Trim) Then
                        ' The B branch needs ScoreDiff of -FQ1B or less, so FQ1B 7 means trailing
                        ' by 7 or more. A score between the two thresholds leaves the weights
                        ' unchanged.
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If

                Case 2
                    ' Quarters 2 and 3 repeat the scheme with FQ2A/FQ2B and FQ3A/FQ3B and the same
                    ' A and B percentages.
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ2A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ2B").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If

                Case 3
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ3A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ3B").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If

                ' Quarter 4 and overtime share FQ4A and FQ4B.
                Case Else
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ4A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ4B").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If
            End Select
            ' Field-position adjustment, with the red zone checked first. When 100 -
            ' YardLineIndex2 is within REDF, the RED percentages apply and counter 2 is bumped.
            ' Example: YardLineIndex2 85 with REDF 20 qualifies, since 15 <= 20.
            If 100 - YardLineIndex2 <= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/REDF").InnerText.Trim) Then
                DownSituationBrk(GlobalBritero.HomeTeam, TempDown, 2) = DownSituationBrk(GlobalBritero.HomeTeam, TempDown, 2) + 1
                LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PRORED").InnerText.Trim) / 100 * LineTime))
                BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IRED").InnerText.Trim) / 100 * Linemen))
                Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2RED").InnerText.Trim) / 100 * BackFieldTime))
                BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3RED").InnerText.Trim) / 100 * BackFieldMen))
                RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4RED").InnerText.Trim) / 100 * RemTime))
                PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACERED").InnerText.Trim) / 100 * PuntTime))
            ElseIf YardLineIndex2 <= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/BLACKF").InnerText.Trim) Then
                ' Otherwise a YardLineIndex2 within BLACKF applies the BLK percentages and bumps
                ' counter 1. For example, YardLineIndex2 8 with BLACKF 10 qualifies.
                DownSituationBrk(GlobalBritero.HomeTeam, TempDown, 1) = DownSituationBrk(GlobalBritero.HomeTeam, TempDown, 1) + 1
                LineTime = CShort(LineTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROBLK").InnerText.Trim) / 100 * LineTime))
                BackFieldTime = CShort(BackFieldTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IBLK").InnerText.Trim) / 100 * Linemen))
                Linemen = CShort(Linemen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2BLK").InnerText.Trim) / 100 * BackFieldTime))
                BackFieldMen = CShort(BackFieldMen + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3BLK").InnerText.Trim) / 100 * BackFieldMen))
                RemTime = CShort(RemTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4BLK").InnerText.Trim) / 100 * RemTime))
                PuntTime = CShort(PuntTime + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEBLK").InnerText.Trim) / 100 * PuntTime))
            End If
        Else
            ' Visitor copy of the same weight building, reading xmlVCoach. YardLineIndex2 is
            ' already mirrored, so the red and black tests need no change.
            LineTime = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PRO").InnerText.Trim)
            BackFieldTime = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2").InnerText.Trim)
            Linemen = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/I").InnerText.Trim)
            BackFieldMen = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3").InnerText.Trim)
            RemTime = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4").InnerText.Trim)
            PuntTime = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACE").InnerText.Trim)

            ' The visitor's counters are kept under GlobalBritero.VisitTeam.
            DownSituationBrk(GlobalBritero.VisitTeam, TempDown, 0) = (DownSituationBrk(GlobalBritero.VisitTeam, TempDown, 0) + 1)
            Select Case GlobalBritero.Quarter
                Case 1
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ1A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ1B").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If

                Case 2
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ2A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ2B").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If
                Case 3
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ3A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ3B").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If
                Case Else
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ4A").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROA").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IA").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2A").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3A").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4A").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEA").InnerText.Trim) / 100 * PuntTime))
                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/FQ4B").InnerText.Trim) Then
                        LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROB").InnerText.Trim) / 100 * LineTime))
                        BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IB").InnerText.Trim) / 100 * Linemen))
                        Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2B").InnerText.Trim) / 100 * BackFieldTime))
                        BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3B").InnerText.Trim) / 100 * BackFieldMen))
                        RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4B").InnerText.Trim) / 100 * RemTime))
                        PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEB").InnerText.Trim) / 100 * PuntTime))
                    End If
            End Select
            ' Same red-zone and backed-up rules for the visitor, with the same counter columns.
            If 100 - YardLineIndex2 <= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/REDF").InnerText.Trim) Then
                DownSituationBrk(GlobalBritero.VisitTeam, TempDown, 2) = (DownSituationBrk(GlobalBritero.VisitTeam, TempDown, 2) + 1)
                LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PRORED").InnerText.Trim) / 100 * LineTime))
                BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IRED").InnerText.Trim) / 100 * Linemen))
                Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2RED").InnerText.Trim) / 100 * BackFieldTime))
                BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3RED").InnerText.Trim) / 100 * BackFieldMen))
                RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4RED").InnerText.Trim) / 100 * RemTime))
                PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACERED").InnerText.Trim) / 100 * PuntTime))
            ElseIf YardLineIndex2 <= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/BLACKF").InnerText.Trim) Then
                DownSituationBrk(GlobalBritero.VisitTeam, TempDown, 1) = (DownSituationBrk(GlobalBritero.VisitTeam, TempDown, 1) + 1)
                LineTime = CShort(LineTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/PROBLK").InnerText.Trim) / 100 * LineTime))
                BackFieldTime = CShort(BackFieldTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/IBLK").InnerText.Trim) / 100 * Linemen))
                Linemen = CShort(Linemen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/TE2BLK").InnerText.Trim) / 100 * BackFieldTime))
                BackFieldMen = CShort(BackFieldMen + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR3BLK").InnerText.Trim) / 100 * BackFieldMen))
                RemTime = CShort(RemTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/WR4BLK").InnerText.Trim) / 100 * RemTime))
                PuntTime = CShort(PuntTime + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/ACEBLK").InnerText.Trim) / 100 * PuntTime))
            End If
        End If

        ' Percentage adjustments can push a weight below zero; for example, PROA -150 turns 30
        ' into -15. Negative weights are clamped to 0 so the cumulative ranges below stay in
        ' order.
        If LineTime < 0 Then LineTime = 0
        If Linemen < 0 Then Linemen = 0

        If BackFieldTime < 0 Then BackFieldTime = 0
        If BackFieldMen < 0 Then BackFieldMen = 0

        If RemTime < 0 Then RemTime = 0
        If PuntTime < 0 Then PuntTime = 0

        ' The formation is drawn unless the label text is exactly "HurryUp". In that case the
        ' previous OFormation and OPackage stand.
        If lblSpeedSetting.Text <> "HurryUp" Then
            ' Int(Rnd * total + 1) yields a value from 1 to total.
            NewFormation = VB.Int(VB.Rnd(1) * (LineTime + BackFieldTime + Linemen + BackFieldMen + RemTime + PuntTime) + 1)

            ' Cumulative ranges in weight order. Example: weights 30, 20, 10, 20, 10 and 10 total
            ' 100, and a roll of 45 lands in 31 to 50, giving formation 3 with package 2.
            Select Case NewFormation
                Case Is <= LineTime
                    GlobalBritero.OFormation = 1
                    GlobalBritero.OPackage = 1
                Case Is <= LineTime + BackFieldTime
                    GlobalBritero.OFormation = 3
                    GlobalBritero.OPackage = 2
                Case Is <= LineTime + BackFieldTime + Linemen
                    GlobalBritero.OFormation = 4
                    GlobalBritero.OPackage = 2
                Case Is <= LineTime + BackFieldTime + Linemen + BackFieldMen
                    GlobalBritero.OFormation = 6
                    GlobalBritero.OPackage = 3
                Case Is <= LineTime + BackFieldTime + Linemen + BackFieldMen + RemTime
                    GlobalBritero.OFormation = 5
                    GlobalBritero.OPackage = 4
                ' Rolls past the first five sums land here. A total of 0 makes the roll 1, which
                ' fails every "Is <= 0" test, so an all-zero weight set always gives formation 2
                ' with package 5.
                Case Else
                    GlobalBritero.OFormation = 2
                    GlobalBritero.OPackage = 5
            End Select
        End If

        ' InitialzOffense runs once OFormation and OPackage are final, and before the slot arrays
        ' below read GlobalBritero.OffenseNumber.
        InitialzOffense()
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ' Home play-type weights from the same DOWNDATA node: inside, outside and draw runs,
            ' then short, medium and long passes, in the order they are summed for the type draw.
            TempRun1 = xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUN").InnerText.Trim
            TempRun2 = xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUN").InnerText.Trim
            TempRun3 = xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAW").InnerText.Trim
            TempPass1 = xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASS").InnerText.Trim
            TempPass2 = xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASS").InnerText.Trim
            TempPass3 = xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASS").InnerText.Trim
            ' For TempDown up to 6, the numRun value is added to the inside and outside run
            ' weights and the numPass value to the short and medium pass weights. Draw and
            ' long-pass weights get no offset.
            If TempDown <= 6 Then
                TempRun1 = TempRun1 + numRun.Value
                TempRun2 = TempRun2 + numRun.Value
                TempPass1 = TempPass1 + numPass.Value
                TempPass2 = TempPass2 + numPass.Value

            End If
            ''converting these to Short for Simplicity sake

            Select Case GlobalBritero.Quarter
                ' Same quarter scheme as the formation weights, with thresholds Q1A through Q4B.
                ' Here each percentage scales its own weight only.
                Case 1
                    ' Example: INSIDERUNA 25 on an inside-run weight of 40 gives 40 + 10 = 50.
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q1A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))
                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q1B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If

                Case 2
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q2A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))
                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q2B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If
                Case 3
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q3A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))

                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q3B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If
                Case Else
                    If ScoreDiff >= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q4A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))
                    ElseIf ScoreDiff <= -Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q4B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If
            End Select
            ' Red and backed-up adjustments use REDC and BLACKC, thresholds separate from the
            ' formation's REDF and BLACKF, and bump no counters.
            If 100 - YardLineIndex2 <= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/REDC").InnerText.Trim) Then
                TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNRED").InnerText.Trim) / 100 * TempRun1))
                TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNRED").InnerText.Trim) / 100 * TempRun2))
                TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWRED").InnerText.Trim) / 100 * TempRun3))
                TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSRED").InnerText.Trim) / 100 * TempPass1))
                TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSRED").InnerText.Trim) / 100 * TempPass2))
                TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSRED").InnerText.Trim) / 100 * TempPass3))
            ElseIf YardLineIndex2 <= Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/BLACKC").InnerText.Trim) Then
                ' Red takes precedence: the BLK percentages apply only when the red test failed.
                TempRun1 = CShort(TempRun1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNBLK").InnerText.Trim) / 100 * TempRun1))
                TempRun2 = CShort(TempRun2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNBLK").InnerText.Trim) / 100 * TempRun2))
                TempRun3 = CShort(TempRun3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWBLK").InnerText.Trim) / 100 * TempRun3))
                TempPass1 = CShort(TempPass1 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSBLK").InnerText.Trim) / 100 * TempPass1))
                TempPass2 = CShort(TempPass2 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSBLK").InnerText.Trim) / 100 * TempPass2))
                TempPass3 = CShort(TempPass3 + (Val(xmlHCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSBLK").InnerText.Trim) / 100 * TempPass3))
            End If
        Else
            ' Visitor copy, reading every value from xmlVCoach.
            TempRun1 = xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUN").InnerText.Trim
            TempRun2 = xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUN").InnerText.Trim
            TempRun3 = xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAW").InnerText.Trim
            TempPass1 = xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASS").InnerText.Trim
            TempPass2 = xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASS").InnerText.Trim
            TempPass3 = xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASS").InnerText.Trim
            ' The same numRun and numPass offsets apply to the visitor.
            If TempDown <= 6 Then
                TempRun1 = TempRun1 + numRun.Value
                TempRun2 = TempRun2 + numRun.Value
                TempPass1 = TempPass1 + numPass.Value
                TempPass2 = TempPass2 + numPass.Value

            End If
            ''converting these to Short for Simplicity sake

            Select Case GlobalBritero.Quarter
                Case 1
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q1A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))
                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q1B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If

                Case 2
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q2A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))

                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q2B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If
                Case 3
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q3A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))

                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q3B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If

                Case Else
                    If ScoreDiff >= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q4A").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNA").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNA").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWA").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSA").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSA").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSA").InnerText.Trim) / 100 * TempPass3))


                    ElseIf ScoreDiff <= -Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/Q4B").InnerText.Trim) Then
                        TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNB").InnerText.Trim) / 100 * TempRun1))
                        TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNB").InnerText.Trim) / 100 * TempRun2))
                        TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWB").InnerText.Trim) / 100 * TempRun3))
                        TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSB").InnerText.Trim) / 100 * TempPass1))
                        TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSB").InnerText.Trim) / 100 * TempPass2))
                        TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSB").InnerText.Trim) / 100 * TempPass3))
                    End If
            End Select
            If 100 - YardLineIndex2 <= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/REDC").InnerText.Trim) Then
                TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNRED").InnerText.Trim) / 100 * TempRun1))
                TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNRED").InnerText.Trim) / 100 * TempRun2))
                TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWRED").InnerText.Trim) / 100 * TempRun3))
                TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSRED").InnerText.Trim) / 100 * TempPass1))
                TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSRED").InnerText.Trim) / 100 * TempPass2))
                TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSRED").InnerText.Trim) / 100 * TempPass3))
            ElseIf YardLineIndex2 <= Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/BLACKC").InnerText.Trim) Then
                TempRun1 = CShort(TempRun1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/INSIDERUNBLK").InnerText.Trim) / 100 * TempRun1))
                TempRun2 = CShort(TempRun2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/OUTSIDERUNBLK").InnerText.Trim) / 100 * TempRun2))
                TempRun3 = CShort(TempRun3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/DRAWBLK").InnerText.Trim) / 100 * TempRun3))
                TempPass1 = CShort(TempPass1 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/SHORTPASSBLK").InnerText.Trim) / 100 * TempPass1))
                TempPass2 = CShort(TempPass2 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/MEDIUMPASSBLK").InnerText.Trim) / 100 * TempPass2))
                TempPass3 = CShort(TempPass3 + (Val(xmlVCoach.SelectSingleNode("/COACHDATA/DOWNDATA[" & TempDown & "]/LONGPASSBLK").InnerText.Trim) / 100 * TempPass3))
            End If
        End If
        ' Quarters 1 and 3 scale each run weight by (1 + RunIndex). Example: RunIndex 0.5 turns an
        ' inside-run weight of 20 into 30, and a RUNINDEX of 0 leaves it unchanged.
        If GlobalBritero.Quarter = 1 Or (GlobalBritero.Quarter = 3) Then TempRun1 = CShort(TempRun1 + (TempRun1 * RunIndex))
        If GlobalBritero.Quarter = 1 Or (GlobalBritero.Quarter = 3) Then TempRun2 = CShort(TempRun2 + (TempRun2 * RunIndex))
        If GlobalBritero.Quarter = 1 Or (GlobalBritero.Quarter = 3) Then TempRun3 = CShort(TempRun3 + (TempRun3 * RunIndex))
        ' Trailing in the last 180 seconds of the fourth quarter doubles all three pass weights.
        If ScoreDiff < 0 And GlobalBritero.Quarter = 4 And GlobalBritero.TimeRemaining < 180 Then
            TempPass1 = TempPass1 * 2
            TempPass2 = TempPass2 * 2
            TempPass3 = TempPass3 * 2
        End If
        ' A fourth-quarter lead shifts weight toward the inside run. Only the first matching band
        ' applies (more than 14, more than 7, more than 0), and each has its own time limit.
        ' Overtime quarters are not affected.
        If GlobalBritero.Quarter = 4 Then
            Select Case ScoreDiff
                Case Is > 14
                    If GlobalBritero.TimeRemaining <= 240 Then
                        TempRun1 = TempRun1 * 3
                        ' Storing a product back in a Short rounds it: an outside-run weight of 12
                        ' times 0.8 is 9.6 and becomes 10.
                        TempRun2 = TempRun2 * 0.8
                        TempRun3 = TempRun3 * 0.3
                        TempPass1 = TempPass1 * 0.3
                        TempPass2 = TempPass2 * 0.1
                        TempPass3 = TempPass3 * 0
                    End If
                Case Is > 7
                    If GlobalBritero.TimeRemaining <= 200 Then
                        TempRun1 = TempRun1 * 2
                        TempRun2 = TempRun2 * 0.7
                        TempRun3 = TempRun3 * 0.3
                        TempPass1 = TempPass1 * 0.5
                        TempPass2 = TempPass2 * 0.3
                        TempPass3 = TempPass3 * 0.1
                    End If
                Case Is > 0
                    If GlobalBritero.TimeRemaining <= 180 Then
                        TempRun1 = TempRun1 * 1.5
                        TempRun2 = TempRun2 * 0.8
                        TempRun3 = TempRun3 * 0.5
                        TempPass1 = TempPass1 * 0.8
                        TempPass2 = TempPass2 * 0.5
                        TempPass3 = TempPass3 * 0.1
                    End If
            End Select
        End If
        ' Clamp negatives so the cumulative type ranges stay in order.
        If TempRun1 < 0 Then TempRun1 = 0
        If TempRun2 < 0 Then TempRun2 = 0
        If TempRun3 < 0 Then TempRun3 = 0
        If TempPass1 < 0 Then TempPass1 = 0
        If TempPass2 < 0 Then TempPass2 = 0
        If TempPass3 < 0 Then TempPass3 = 0

        ' TempGo4thDo gets the weight total here and is reassigned before its next read.
        TempGo4thDo = TempRun1 + TempRun2 + TempRun3 + TempPass1 + TempPass2 + TempPass3
        TempDown = TempDown
        ' Draw 1 to the total and map it onto cumulative ranges IR, OR, DR, SP, MP, LP. Example:
        ' weights 20, 15, 5, 25, 20 and 15 total 100, and a roll of 38 falls in 36 to 40, a draw
        ' run. A total of 0 makes the roll 1, which passes no zero bound, so LP is chosen.
        TotalPFNum = VB.Int(VB.Rnd(1) * (TempRun1 + TempRun2 + TempRun3 + TempPass1 + TempPass2 + TempPass3) + 1)
        Select Case TotalPFNum
            Case Is <= TempRun1
                TempType = "IR"
            Case Is <= (TempRun1 + TempRun2)
                TempType = "OR"
            Case Is <= (TempRun1 + TempRun2 + TempRun3)
                TempType = "DR"
            Case Is <= (TempRun1 + TempRun2 + TempRun3 + TempPass1)
                TempType = "SP"
            Case Is <= (TempRun1 + TempRun2 + TempRun3 + TempPass1 + TempPass2)
                TempType = "MP"
            Case Else
                TempType = "LP"
        End Select

        ' Determine first ballcarrier
        X = 0
        ' Ball-carrier weights. For run types, the six slots' player numbers and their PlayerUsage
        ' column 1 values are copied.
        Select Case True
            Case TempType = "IR", TempType = "OR", TempType = "DR"
                Z = 0
                Do While Z <= 5
                    TempDefPFNum(Z) = GlobalBritero.OffenseNumber(Z)
                    ' PlayerUsage is indexed by the player number held in the slot, not by the
                    ' slot itself.
                    TempPFNum(Z) = PlayerUsage(GlobalBritero.OffenseNumber(Z), 1)
                    Z = Z + 1
                Loop
                ' A usage total of zero or less leaves X at 0, so the rating fallback below fills
                ' the weights. Otherwise X becomes 1 and the fallback is skipped.
                If (TempPFNum(0) + TempPFNum(1) + TempPFNum(2) + TempPFNum(3) + TempPFNum(4) + TempPFNum(5)) <= 0 Then GoTo OkForBallCarrier
                X = 1
                GoTo OkForBallCarrier
            Case Else
                Z = 0
                Do While Z <= 5
                    TempDefPFNum(Z) = GlobalBritero.OffenseNumber(Z)
                    ' Pass types use PlayerUsage column 2. Slot 0 is copied but left out of the
                    ' sum, so only slots 1 to 5 can set X to 1.
                    TempDefPFNum2(Z) = PlayerUsage(GlobalBritero.OffenseNumber(Z), 2)
                    Z = Z + 1
                Loop
                If (TempDefPFNum2(1) + TempDefPFNum2(2) + TempDefPFNum2(3) + TempDefPFNum2(4) + TempDefPFNum2(5)) > 0 Then X = 1
        End Select

OkForBallCarrier:
        ' Fallback when no usage weights exist. Each weight is a rating from the player's
        ' PLAYERDATA entry minus 5; for example, a rating of 12 gives a weight of 7.
        If X = 0 Then
            Select Case True
                Case TempType = "IR"
                    TempDefPFNum(0) = GlobalBritero.OffenseNumber(0)
                    TempDefPFNum(1) = GlobalBritero.OffenseNumber(1)
                    TempDefPFNum(2) = GlobalBritero.OffenseNumber(2)
                    TempDefPFNum(3) = GlobalBritero.OffenseNumber(3)
                    TempDefPFNum(4) = GlobalBritero.OffenseNumber(4)
                    TempDefPFNum(5) = GlobalBritero.OffenseNumber(5)
                    TempPFNum(0) = 0
                    TempPFNum(1) = 0
                    TempPFNum(2) = 0
                    TempPFNum(3) = 0
                    ' Inside runs give slots 0 to 3 a weight of 0 and slots 4 and 5 their RatA
                    ' minus 5.
                    TempPFNum(4) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatA").InnerText.Trim) - 5)
                    TempPFNum(5) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatA").InnerText.Trim) - 5)
                Case TempType = "OR", TempType = "DR"
                    TempDefPFNum(0) = GlobalBritero.OffenseNumber(0)
                    TempDefPFNum(1) = GlobalBritero.OffenseNumber(1)
                    TempDefPFNum(2) = GlobalBritero.OffenseNumber(2)
                    TempDefPFNum(3) = GlobalBritero.OffenseNumber(3)
                    TempDefPFNum(4) = GlobalBritero.OffenseNumber(4)
                    TempDefPFNum(5) = GlobalBritero.OffenseNumber(5)
                    TempPFNum(0) = 0
                    TempPFNum(1) = 0
                    TempPFNum(2) = 0
                    TempPFNum(3) = 0
                    ' Outside and draw runs use RatB for slots 4 and 5 in the same way.
                    TempPFNum(4) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatB").InnerText.Trim) - 5)
                    TempPFNum(5) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatB").InnerText.Trim) - 5)
                Case TempType = "SP"
                    ' Passes weight slots 1 to 5 with RatC (short), RatD (medium) or RatE (long),
                    ' each minus 5. TempDefPFNum(0) keeps the value copied earlier.
                    TempDefPFNum(1) = GlobalBritero.OffenseNumber(1)
                    TempDefPFNum(2) = GlobalBritero.OffenseNumber(2)
                    TempDefPFNum(3) = GlobalBritero.OffenseNumber(3)
                    TempDefPFNum(4) = GlobalBritero.OffenseNumber(4)
                    TempDefPFNum(5) = GlobalBritero.OffenseNumber(5)
                    TempDefPFNum2(1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatC").InnerText.Trim) - 5)
                    TempDefPFNum2(2) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatC").InnerText.Trim) - 5)
                    TempDefPFNum2(3) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatC").InnerText.Trim) - 5)
                    TempDefPFNum2(4) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatC").InnerText.Trim) - 5)
                    TempDefPFNum2(5) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatC").InnerText.Trim) - 5)
                Case TempType = "MP"
                    TempDefPFNum(1) = GlobalBritero.OffenseNumber(1)
                    TempDefPFNum(2) = GlobalBritero.OffenseNumber(2)
                    TempDefPFNum(3) = GlobalBritero.OffenseNumber(3)
                    TempDefPFNum(4) = GlobalBritero.OffenseNumber(4)
                    TempDefPFNum(5) = GlobalBritero.OffenseNumber(5)
                    TempDefPFNum2(1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatD").InnerText.Trim) - 5)
                    TempDefPFNum2(2) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatD").InnerText.Trim) - 5)
                    TempDefPFNum2(3) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatD").InnerText.Trim) - 5)
                    TempDefPFNum2(4) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatD").InnerText.Trim) - 5)
                    TempDefPFNum2(5) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatD").InnerText.Trim) - 5)
                Case TempType = "LP"
                    TempDefPFNum(1) = GlobalBritero.OffenseNumber(1)
                    TempDefPFNum(2) = GlobalBritero.OffenseNumber(2)
                    TempDefPFNum(3) = GlobalBritero.OffenseNumber(3)
                    TempDefPFNum(4) = GlobalBritero.OffenseNumber(4)
                    TempDefPFNum(5) = GlobalBritero.OffenseNumber(5)
                    TempDefPFNum2(1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatE").InnerText.Trim) - 5)
                    TempDefPFNum2(2) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatE").InnerText.Trim) - 5)
                    TempDefPFNum2(3) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatE").InnerText.Trim) - 5)
                    TempDefPFNum2(4) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatE").InnerText.Trim) - 5)
                    TempDefPFNum2(5) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatE").InnerText.Trim) - 5)
            End Select
        End If

        ' Slots 1 to 5 with a negative weight lose both weight and player number, so the totals
        ' below skip them. A fallback rating below 5 ends up here. Slot 0 is not checked.
        Z = 1
        Do While Z <= 5
            If TempType = "SP" Or TempType = "MP" Or TempType = "LP" Then
                If CShort(TempDefPFNum2(Z)) < 0 Then
                    TempDefPFNum(Z) = 0
                    TempDefPFNum2(Z) = 0
                End If
            Else
                If CShort(TempPFNum(Z)) < 0 Then
                    TempDefPFNum(Z) = 0
                    TempPFNum(Z) = 0
                End If
            End If
            Z = Z + 1
        Loop
        ' The run total counts the weight of each slot 0 to 5 whose player number is positive.
        NumberBRec = 0
        If TempType = "IR" Or TempType = "OR" Or TempType = "DR" Then
            Z = 0
            Do While Z <= 5
                If CShort(TempDefPFNum(Z)) > 0 Then NumberBRec = NumberBRec + CShort(TempPFNum(Z))
                Z = Z + 1
            Loop
            ' Draw 1 to the total and walk the cumulative weights. Example: weights 0, 0, 0, 0, 10
            ' and 20 total 30; a roll of 7 picks slot 4 and a roll of 12 picks slot 5.
            TempGo4thDo = VB.Int((VB.Rnd(1) * NumberBRec) + 1)
            If TempGo4thDo <= TempPFNum(0) Then
                TempPF2 = 0
            ElseIf TempGo4thDo <= (TempPFNum(0) + TempPFNum(1)) Then
                TempPF2 = 1
            ElseIf TempGo4thDo <= (TempPFNum(0) + TempPFNum(1) + TempPFNum(2)) Then
                TempPF2 = 2
            ElseIf TempGo4thDo <= (TempPFNum(0) + TempPFNum(1) + TempPFNum(2) + TempPFNum(3)) Then
                TempPF2 = 3
            ElseIf TempGo4thDo <= (TempPFNum(0) + TempPFNum(1) + TempPFNum(2) + TempPFNum(3) + TempPFNum(4)) Then
                TempPF2 = 4
            Else
                ' When every weight is 0 the roll is 1, which passes no bound built from zeros, so
                ' slot 5 is chosen.
                TempPF2 = 5
            End If
        Else
            Z = 1
            Do While Z <= 5
                ' The pass total counts slots 1 to 5 with a positive player number, so slot 0
                ' can't receive a pass.
                If CShort(TempDefPFNum(Z)) > 0 Then NumberBRec = NumberBRec + TempDefPFNum2(Z)
                Z = Z + 1
            Loop
            TempGo4thDo = VB.Int((VB.Rnd(1) * NumberBRec) + 1)
            ' Example: weights 5, 10, 0, 15 and 0 total 30; a roll of 14 passes 5 but not 15, so
            ' slot 2 is chosen. A zero total gives slot 5.
            If TempGo4thDo <= TempDefPFNum2(1) Then
                TempPF2 = 1
            ElseIf TempGo4thDo <= (TempDefPFNum2(1) + TempDefPFNum2(2)) Then
                TempPF2 = 2
            ElseIf TempGo4thDo <= (TempDefPFNum2(1) + TempDefPFNum2(2) + TempDefPFNum2(3)) Then
                TempPF2 = 3
            ElseIf TempGo4thDo <= (TempDefPFNum2(1) + TempDefPFNum2(2) + TempDefPFNum2(3) + TempDefPFNum2(4)) Then
                TempPF2 = 4
            Else
                TempPF2 = 5
            End If
        End If


        ' PlayCurrentRecord 0 means no record is chosen yet. Each fallback search below runs only
        ' while it is still 0.
        PlayBritero.PlayCurrentRecord = 0

        ''''Creating All Records that could result in a gain for the Offense(group 1)
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            NumberBRec = 0
            ' The play file holds 50 records per formation: formation n owns records (n - 1) * 50
            ' + 1 to n * 50, so formation 3 scans 101 to 150.
            For X = ((GlobalBritero.OFormation - 1) * 50 + 1) To ((GlobalBritero.OFormation - 1) * 50 + 50)
                ' FileGet reads record X of file PlayBritero.PlayNum into PlayBritero.Pla,
                ' replacing the previous contents on each iteration.
                FileGet(PlayBritero.PlayNum, PlayBritero.Pla, X)
                Select Case PlayBritero.Pla.PlayType.Trim
                    Case "R"

                        ' First pass, strictest match. An R record counts for IR when OffRating20
                        ' is A and for OR when it is B, and BallCarrier1 must equal the drawn
                        ' slot.
                        If PlayBritero.Pla.OffRating20.Trim = "A" And TempType = "IR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            ' The coach's PLAYPCT list is indexed by the absolute record number X,
                            ' so it needs one entry per record across every formation block.
                            RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        ElseIf PlayBritero.Pla.OffRating20.Trim = "B" And TempType = "OR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "D"

                        ' D, S, M and L records match DR, SP, MP and LP respectively, again only
                        ' with the drawn ball carrier.
                        If TempType = "DR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "S"

                        If TempType = "SP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "M"

                        If TempType = "MP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "L"

                        If TempType = "LP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                End Select
            Next X

            ' With no exact match, the search widens while keeping the same ball carrier.
            If NumberBRec = 0 Then
                For X = ((GlobalBritero.OFormation - 1) * 50 + 1) To ((GlobalBritero.OFormation - 1) * 50 + 50)
                    FileGet(PlayBritero.PlayNum, PlayBritero.Pla, X)
                    Select Case TempType
                        Case "IR", "OR", "DR"
                            ' Any run or draw record is accepted for any run type.
                            If (PlayBritero.Pla.PlayType.Trim = "R" Or PlayBritero.Pla.PlayType.Trim = "D") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                                NumberBRec = NumberBRec + 1
                                RunningPackage(NumberBRec) = X
                                RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                            End If
                        Case "SP", "MP", "LP"
                            ' Short and medium passes accept S or M records.
                            If (TempType = "SP" Or TempType = "MP") Then
                                If (PlayBritero.Pla.PlayType.Trim = "S" Or PlayBritero.Pla.PlayType.Trim = "M") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                                    NumberBRec = NumberBRec + 1
                                    RunningPackage(NumberBRec) = X
                                    RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                                End If
                            ElseIf TempType = "LP" Then
                                ' Long passes accept M or L records.
                                If (PlayBritero.Pla.PlayType.Trim = "M" Or PlayBritero.Pla.PlayType.Trim = "L") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                                    NumberBRec = NumberBRec + 1
                                    RunningPackage(NumberBRec) = X
                                    RunPercent(NumberBRec) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                                End If
                            End If

                    End Select
                Next X
            End If
        Else
            ' Visitor copy of both passes, taking PLAYPCT weights from xmlVCoach.
            NumberBRec = 0

            For X = ((GlobalBritero.OFormation - 1) * 50 + 1) To ((GlobalBritero.OFormation - 1) * 50 + 50)
                FileGet(PlayBritero.PlayNum, PlayBritero.Pla, X)
                Select Case PlayBritero.Pla.PlayType.Trim
                    Case "R"

                        If PlayBritero.Pla.OffRating20.Trim = "A" And TempType = "IR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        ElseIf PlayBritero.Pla.OffRating20.Trim = "B" And TempType = "OR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "D"

                        If TempType = "DR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "S"

                        If TempType = "SP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "M"

                        If TempType = "MP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                    Case "L"

                        If TempType = "LP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                            RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                        End If
                End Select
            Next X

            If NumberBRec = 0 Then
                For X = ((GlobalBritero.OFormation - 1) * 50 + 1) To ((GlobalBritero.OFormation - 1) * 50 + 50)
                    FileGet(PlayBritero.PlayNum, PlayBritero.Pla, X)
                    Select Case TempType
                        Case "IR", "OR", "DR"
                            If (PlayBritero.Pla.PlayType.Trim = "R" Or PlayBritero.Pla.PlayType.Trim = "D") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                                NumberBRec = NumberBRec + 1
                                RunningPackage(NumberBRec) = X
                                RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                            End If
                        Case "SP", "MP", "LP"
                            If (TempType = "SP" Or TempType = "MP") Then
                                If (PlayBritero.Pla.PlayType.Trim = "S" Or PlayBritero.Pla.PlayType.Trim = "M") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                                    NumberBRec = NumberBRec + 1
                                    RunningPackage(NumberBRec) = X
                                    RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                                End If
                            ElseIf TempType = "LP" Then
                                If (PlayBritero.Pla.PlayType.Trim = "M" Or PlayBritero.Pla.PlayType.Trim = "L") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                                    NumberBRec = NumberBRec + 1
                                    RunningPackage(NumberBRec) = X
                                    RunPercent(NumberBRec) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/PLAYCALLS/PLAYPCT[" & X & "]").InnerText.Trim)
                                End If
                            End If

                    End Select
                Next X
            End If
        End If

        ''''''Determining Play  OffRating20
        NumberBRec = 0
        ' Weighted pick among the candidates. Slots past the last candidate are still 0, because
        ' RunPercent starts empty and is only filled from index 1 and only by one pass.
        For X = 1 To 50
            NumberBRec = CShort(NumberBRec + CShort(RunPercent(X)))
        Next X
        PercentTotal = 0

        ' The roll is taken even when the total is 0; the test below keeps it from being used.
        B = CShort(VB.Int(VB.Rnd(1) * NumberBRec + 1))
        ' A zero total, from no candidates or from all-zero PLAYPCT values, skips the pick and
        ' leaves PlayCurrentRecord at 0 for the fallbacks.
        If NumberBRec <> 0 Then
            For X = 1 To 50
                PercentTotal = CShort(PercentTotal + CShort(RunPercent(X)))
                ' Example: weights 10, 30 and 60 total 100; a roll of 35 passes the running sum of
                ' 10 but not 40, so the second candidate is chosen.
                If B <= PercentTotal Then
                    PlayBritero.PlayCurrentRecord = RunningPackage(X)
                    Exit For
                End If
            Next X
        End If

        ''''''No Record Procedure to find another offrating within the same playtype
        ''''''If Playtype is not found, then It will select from Formation request

        If PlayBritero.PlayCurrentRecord = 0 Then
            ' First fallback. It ignores PLAYPCT and picks uniformly, still requiring the drawn
            ' ball carrier.
            NumberBRec = 0

            ' The list must be cleared: with no match the roll below is 1 and reads
            ' RunningPackage(1), which has to be 0 so the next fallback runs.
            For X = 1 To 50
                RunningPackage(X) = 0
            Next
            For X = ((GlobalBritero.OFormation - 1) * 50 + 1) To ((GlobalBritero.OFormation - 1) * 50 + 50)
                FileGet(PlayBritero.PlayNum, PlayBritero.Pla, X)
                ' Besides the strict match, formations 4 and up accept any R record with
                ' OffRating20 A or B.
                Select Case PlayBritero.Pla.PlayType.Trim
                    Case "R"
                        If PlayBritero.Pla.OffRating20.Trim = "A" And TempType = "IR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        ElseIf PlayBritero.Pla.OffRating20.Trim = "B" And TempType = "OR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        ElseIf GlobalBritero.OFormation >= 4 And (PlayBritero.Pla.OffRating20.Trim = "A" Or PlayBritero.Pla.OffRating20.Trim = "B") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    ' For D records, formations 4 and up also accept A or B ratings when an inside
                    ' or outside run was drawn.
                    Case "D"
                        If TempType = "DR" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        ElseIf GlobalBritero.OFormation >= 4 And (PlayBritero.Pla.OffRating20.Trim = "A" Or PlayBritero.Pla.OffRating20.Trim = "B") And (TempType = "IR" Or TempType = "OR") And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    Case "S"
                        If TempType = "SP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    Case "M"
                        If TempType = "MP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    Case "L"
                        If TempType = "LP" And PlayBritero.Pla.BallCarrier1 = TempPF2 Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                End Select
            Next X
            ' Int(Rnd * N + 1) picks 1 to N with equal chance; N = 0 gives 1, which reads the
            ' cleared slot.
            B = CShort(VB.Int(VB.Rnd(1) * NumberBRec + 1))
            PlayBritero.PlayCurrentRecord = RunningPackage(B)

            ' Cleared again so the next fallback starts from an empty list.
            For X = 1 To 50
                RunningPackage(X) = 0
            Next X
        End If
        ''''no request for specific ballcarrier was made -just find play with Playtype and Offrating20
        If PlayBritero.PlayCurrentRecord = 0 Then
            ' Second fallback drops the ball-carrier requirement but keeps the type rules.
            NumberBRec = 0
            For X = ((GlobalBritero.OFormation - 1) * 50 + 1) To ((GlobalBritero.OFormation - 1) * 50 + 50)
                FileGet(PlayBritero.PlayNum, PlayBritero.Pla, X)
                Select Case PlayBritero.Pla.PlayType.Trim
                    Case "R"
                        If PlayBritero.Pla.OffRating20.Trim = "A" And TempType = "IR" Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        ElseIf PlayBritero.Pla.OffRating20.Trim = "B" And TempType = "OR" Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        ElseIf GlobalBritero.OFormation >= 4 And (PlayBritero.Pla.OffRating20.Trim = "A" Or PlayBritero.Pla.OffRating20.Trim = "B") Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    ' In formations 4 and up, D records with OffRating20 A or B are accepted
                    ' whatever type was drawn.
                    Case "D"
                        If TempType = "DR" Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        ElseIf GlobalBritero.OFormation >= 4 And (PlayBritero.Pla.OffRating20.Trim = "A" Or PlayBritero.Pla.OffRating20.Trim = "B") Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    Case "S"
                        If TempType = "SP" Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    Case "M"
                        If TempType = "MP" Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                    Case "L"
                        If TempType = "LP" Then
                            NumberBRec = NumberBRec + 1
                            RunningPackage(NumberBRec) = X
                        End If
                End Select
            Next X
            ' A uniform pick again. With no candidates it reads RunningPackage(1), which the
            ' clearing above left at 0.
            B = CShort(VB.Int(VB.Rnd(1) * NumberBRec + 1))
            PlayBritero.PlayCurrentRecord = RunningPackage(B)
        End If


        ' Cleared again so an empty result from the final search reads 0.
        For X = 1 To 50
            RunningPackage(X) = 0
        Next X
        If PlayBritero.PlayCurrentRecord = 0 Then  ''this is used for the smallest sub-formations
            ''still have no play record find on average play available
            NumberBRec = 0
            For X = ((GlobalBritero.OFormation - 1) * 50 + 1) To ((GlobalBritero.OFormation - 1) * 50 + 50)
                FileGet(PlayBritero.PlayNum, PlayBritero.Pla, X)
                ' The final search takes any record in the block whose PlayType is R, D, S, M or
                ' L, regardless of the drawn type or carrier.
                If PlayBritero.Pla.PlayType = "R" Or PlayBritero.Pla.PlayType = "D" Or PlayBritero.Pla.PlayType = "S" Or PlayBritero.Pla.PlayType = "M" Or PlayBritero.Pla.PlayType = "L" Then
                    NumberBRec = NumberBRec + 1
                    RunningPackage(NumberBRec) = X
                End If
            Next X
            ' A uniform pick among those records.
            B = CShort(VB.Int(VB.Rnd(1) * NumberBRec + 1))
            PlayBritero.PlayCurrentRecord = RunningPackage(B)
        End If

        ' Late in a game the offense leads, before fourth down, with more than 3 yards to go and
        ' outside band 0, PlayCurrentRecord is set to the fixed record 320, whatever the
        ' formation.
        If GlobalBritero.Quarter >= 4 And ScoreDiff > 0 And GlobalBritero.TimeRemaining < 50 And GlobalBritero.Down < 4 And GlobalBritero.ToGo > 3 And YardLineIndex <> 0 Then
            PlayBritero.PlayCurrentRecord = 320
        End If
        ' Loads the chosen record into PlayBritero.Pla.
        FileGet(PlayBritero.PlayNum, PlayBritero.Pla, PlayBritero.PlayCurrentRecord)

        ' The same exit state as the punt path: CommandButtonSituation 4 and DefenseReady 1.
        GlobalBritero.CommandButtonSituation = 4
        GlobalBritero.DefenseReady = 1

        ' PlayType is left empty on this path. The field-goal exit, which returns earlier, is the
        ' one that keeps "F".
        GlobalBritero.PlayType = ""

    End Sub
End Class
