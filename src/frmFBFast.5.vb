' Picks the computer-run defense for the side that does not have the ball, before each snap. The
' choices go into shared GlobalBritero fields (DPackage, the cover value, DSpecial, DZone) and
' into the lblDefAction caption. CoachDefense first checks whether to spend a defensive timeout or
' go straight to the punt setup. It then draws a package and a coverage by weighted random choice
' from DefVForm/DefVCov or DefHForm/DefHCov, shifting the weights by score margin per quarter and
' by field zone as set in the defending coach's XML. Next it rolls for a key on offense slot 4 or
' 5, a double team on slots 1 to 5 and up to three blitzers, using xmlStats ratings, may let a
' chalkboard play from the coach XML replace all of that, and ends by calling DefReady. Option
' Strict Off is what lets the Double results of Val be stored straight into Short variables and
' array slots throughout.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The defending side is always the team not named in OffensiveTeam. When the home team has the
    ''' ball, the visitor tables (DefVForm, DefVCov, xmlVCoach, VTimeouts, VDefCover) drive every
    ''' choice, and the home tables do otherwise. The method can leave before its closing DefReady
    ''' call in three places: after spending a timeout, after the punt setup, and when OFormation is
    ''' 14 during the package draw.
    ''' </summary>
    Sub CoachDefense()
        Dim LookatData, SortType As Short
        Dim SortArray(10) As Short
        Dim AutoCalled As Boolean
        ' SortArr holds one weight per chalkboard entry, indexed from 1. The scan loop stops at X
        ' = 2000, which is exactly this array's upper bound.
        Dim SortArr(2000) As Short
        ' TotalF is the random roll reused for every weighted draw. SortType, SortNum, SortCount
        ' and SortRan first hold the four coverage weights; SortRan then becomes the coverage roll
        ' and SortCount the running total in the blitz and chalkboard draws.
        Dim SortNum, TotalF, SortCount, S, SortRan, j, X, X2 As Short
        Dim YardAdjust, Key4Adjust, Key5Adjust, KeyAdjust, JunkAdjust As Short
        Dim PassAdjustYes As Boolean
        ' X2WR, X2TE, X3WR, X3RB and X4WR first hold the five package weights and are later reused
        ' as the double-team weights for offense slots 1 to 5.
        Dim RunQPAdjust, PassQPAdjust, X2WR, X2TE, numRB As Short
        Dim X3WR, X3RB, X4WR As Short
        ' Both start at 0 on every call because they are locals. PlayCount only gets a value when
        ' the chalkboard scan runs past the last entry.
        Dim PlayCount, PlayTotal As Short
        Dim ErrMessage As Exception
        ' YardAdjust is the defending team's score minus the offense's score, so it is positive
        ' when the defense leads. For example, visitor 17 and home 10 with the home team on
        ' offense gives 7. Val returns 0 for an empty or non-numeric caption.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            YardAdjust = VB.Val(lblVTotalScore.Text) - VB.Val(lblHTotalScore.Text)
            AutoCalled = False
            ' AutoCalled is true only when the defending side (here the visitor) has at least one
            ' timeout left.
            If GlobalBritero.VTimeouts > 0 Then AutoCalled = True
            ' RunQPAdjust puts both directions on one scale for the red-zone and block-zone tests
            ' below. The home offense uses YardLine as is, while a visiting offense is mirrored as
            ' 100 - YardLine, so a high value means the same field position for either side.
            RunQPAdjust = GlobalBritero.YardLine
            ' Buckets YardLine into 0 to 4: below 10 gives 0, 10-29 gives 1, 30-59 gives 2, 60-89
            ' gives 3, and 90 or more gives 4. For example, YardLine 45 gives 2.
            Select Case GlobalBritero.YardLine
                Case Is < 10
                    PassQPAdjust = 0
                Case Is < 30
                    PassQPAdjust = 1
                Case Is < 60
                    PassQPAdjust = 2
                Case Is < 90
                    PassQPAdjust = 3
                Case Else
                    PassQPAdjust = 4
            End Select
        Else
            ' Same score difference as above, taken from the home side's point of view because the
            ' home team is defending here.
            YardAdjust = VB.Val(lblHTotalScore.Text) - VB.Val(lblVTotalScore.Text)
            AutoCalled = False
            ' Here the home timeouts decide whether a timeout can be spent, since the home team is
            ' the defense.
            If GlobalBritero.HTimeouts > 0 Then AutoCalled = True
            RunQPAdjust = 100 - GlobalBritero.YardLine
            ' These thresholds mirror the home-offense ones exactly: above 90 gives 0, 71-90 gives
            ' 1, 41-70 gives 2, 11-40 gives 3, and 10 or less gives 4. So YardLine 55 here gives
            ' 2, just as YardLine 45 does on the home side, and the boundaries line up: home 10
            ' and visitor 90 both give 1.
            Select Case GlobalBritero.YardLine
                Case Is > 90
                    PassQPAdjust = 0
                Case Is > 70
                    PassQPAdjust = 1
                Case Is > 40
                    PassQPAdjust = 2
                Case Is > 10
                    PassQPAdjust = 3
                Case Else
                    PassQPAdjust = 4
            End Select
        End If
        ' The timeout flag is built in order. The first test can only turn it on; every later test
        ' can only turn it off, so any later veto wins over the first test.
        PassAdjustYes = False

        ' Turns on only in quarter 4 with TimeRemaining under 180, the defense trailing
        ' (YardAdjust below 0) and TimeUsedHuddle above 1. For example, down 3 with 150 left and
        ' TimeUsedHuddle 2 qualifies.
        If GlobalBritero.Quarter = 4 And GlobalBritero.TimeRemaining < 180 And YardAdjust < 0 And GlobalBritero.TimeUsedHuddle > 1 Then PassAdjustYes = True
        ' A fourth down with TimeRemaining above 120 and TimeUsedHuddle below 3 clears the flag.
        ' Together with the first test, this veto can only matter between 121 and 179 remaining.
        If GlobalBritero.Down = 4 And GlobalBritero.TimeRemaining > 120 And GlobalBritero.TimeUsedHuddle < 3 Then PassAdjustYes = False
        ' An exact TimeRemaining of 120 in quarter 2 or 4 clears the flag, as does Turnover = 1 on
        ' the next line.
        If (GlobalBritero.Quarter = 2 Or GlobalBritero.Quarter = 4) And GlobalBritero.TimeRemaining = 120 Then PassAdjustYes = False
        If GlobalBritero.Turnover = 1 Then PassAdjustYes = False

        'this checks to see if you have any timeouts left and then uses one
        If AutoCalled And PassAdjustYes Then
            ' The timeout is charged to the defending side: when the visitor has the ball, the
            ' home count drops and its label is refreshed, and otherwise the visitor's does.
            ' AutoCalled already guaranteed that count was at least 1, so it cannot go below 0
            ' here.
            If GlobalBritero.OffensiveTeam = lblVisitor.Text.Trim Then
                GlobalBritero.HTimeouts = GlobalBritero.HTimeouts - 1
                lblHTimeouts.Text = GlobalBritero.HTimeouts.ToString
            Else
                GlobalBritero.VTimeouts = GlobalBritero.VTimeouts - 1
                lblVTimeouts.Text = GlobalBritero.VTimeouts.ToString
            End If
            ' Setting CommandButtonSituation to 2 and clearing TimeUsedHuddle is the only output
            ' of this path. The method exits before any package, coverage, key, blitz or DefReady
            ' step runs.
            GlobalBritero.CommandButtonSituation = 2
            GlobalBritero.TimeUsedHuddle = 0
            Exit Sub
        End If

        ' numRB groups OFormation into the index used for the DEFENSEDATA row, the second index of
        ' the weight tables and the chalkboard frequency column. Formations 1-2 give 1, 3-4 give
        ' 2, and every other value, including 5, 6 and unlisted ones, gives 3. Changing this
        ' mapping shifts which coach row every later lookup reads.
        Select Case GlobalBritero.OFormation
            Case 1 'offense is in Normal 2wr 2te 1rb
                numRB = 1
            Case 2 'offense is in Strong 2wr 2te 1rb
                numRB = 1
            Case 3 'offense is in Normal 3wr 1te 1rb
                numRB = 2
            Case 4 ' offense is 4wr 1rb
                numRB = 2
            Case 5 'offense is Normal 2rb 1wr 2te
                numRB = 3
            Case 6 'offense is in Normal 2rb 3wr
                numRB = 3
            Case Else
                numRB = 3
        End Select
        ' When OPackage is 14 the normal selection is skipped entirely: the defense is set to
        ' package 12 and formation 13 before the two setup calls, so those calls see these values.
        If GlobalBritero.OPackage = 14 Then
            GlobalBritero.DPackage = 12
            GlobalBritero.DFormation = 13
            Try
                ' An exception from either setup call is only shown in a message box, and the flow
                ' carries on to the next step.
                InitialzDefense()
            Catch ErrMessage
                MsgBox("in CoachDefense...error in InitialzDefense")
            End Try
            Try
                DefReady()
            Catch ErrMessage
                MsgBox("in coachDefense...error in DefReady")
            End Try
            ' If CommandButtonSituation is 100 after the setup calls, the method leaves without
            ' calling Punt. In both cases this path ends here, and the closing DefReady is not
            ' reached again.
            If GlobalBritero.CommandButtonSituation = 100 Then Exit Sub
            Punt()
            Exit Sub
        End If
        'Set to HurryUP?
        If lblSpeedSetting.Text.Trim <> "HurryUp" Then

            If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                ' Index 0 of the last dimension is the base weight. Index 1 is added when the
                ' defense's lead reaches FQnA, index 2 when its deficit reaches FQnB, index 3 in
                ' the red zone and index 4 in the block zone. Each final weight is therefore the
                ' base plus at most one margin column and at most one zone column. In the draw
                ' below, X2WR feeds package 6 (shown as 3-4), X2TE package 7 (4-3), X3WR package 8
                ' (Short), X3RB package 9 (Nickel) and X4WR package 10 (Dime).
                X2WR = DefVForm(1, numRB, 0)    '4 3               'OffSet Defense    Eagles     Broncos    Eagles
                X2TE = DefVForm(2, numRB, 0)    '3 4               'vForm Values      4 3        3 4        3 4
                X3WR = DefVForm(3, numRB, 0)    'SHORT             'Pass             -2         -2          4
                X3RB = DefVForm(4, numRB, 0)    'Nickel            'Run               2          2         -2
                X4WR = DefVForm(5, numRB, 0)    'Dime              'Break             0          0          0
                ' In the coverage draw below, SortType selects Zone, SortNum Man, SortCount Combo
                ' and SortRan Prevent, whatever the short words beside these lines say.
                SortType = DefVCov(1, numRB, 0) 'MAN
                SortNum = DefVCov(2, numRB, 0) 'COMBO
                SortCount = DefVCov(3, numRB, 0) 'ZONE
                SortRan = DefVCov(4, numRB, 0) 'PREVENT
                'Look at the quarter and see if he is behind
                Select Case GlobalBritero.Quarter
                    ' Quarter picks which FQ pair is read, and Case Else serves quarter 4 and any
                    ' other value. The A test asks for a defensive lead of at least FQnA, and the
                    ' B test runs only if A fails. For example, with FQ1A 7 and FQ1B 10, a 3-point
                    ' lead adds nothing, a 7-point lead adds column 1, and YardAdjust -14 (14
                    ' down) adds column 2 because -14 <= -10.
                    Case 1
                        If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ1A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefVForm(1, numRB, 1)
                            X2TE = X2TE + DefVForm(2, numRB, 1)
                            X3WR = X3WR + DefVForm(3, numRB, 1)
                            X3RB = X3RB + DefVForm(4, numRB, 1)
                            X4WR = X4WR + DefVForm(5, numRB, 1)
                            SortType = SortType + DefVCov(1, numRB, 1)
                            SortNum = SortNum + DefVCov(2, numRB, 1)
                            SortCount = SortCount + DefVCov(3, numRB, 1)
                            SortRan = SortRan + DefVCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ1B
                            'they are up by more
                            X2WR = X2WR + DefVForm(1, numRB, 2)
                            X2TE = X2TE + DefVForm(2, numRB, 2)
                            X3WR = X3WR + DefVForm(3, numRB, 2)
                            X3RB = X3RB + DefVForm(4, numRB, 2)
                            X4WR = X4WR + DefVForm(5, numRB, 2)
                            SortType = SortType + DefVCov(1, numRB, 2)
                            SortNum = SortNum + DefVCov(2, numRB, 2)
                            SortCount = SortCount + DefVCov(3, numRB, 2)
                            SortRan = SortRan + DefVCov(4, numRB, 2)
                        End If
                    ' The second quarter uses the FQ2A and FQ2B thresholds from the same
                    ' DEFENSEDATA row, with the same column 1 and column 2 additions.
                    Case 2
                        If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ2A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefVForm(1, numRB, 1)
                            X2TE = X2TE + DefVForm(2, numRB, 1)
                            X3WR = X3WR + DefVForm(3, numRB, 1)
                            X3RB = X3RB + DefVForm(4, numRB, 1)
                            X4WR = X4WR + DefVForm(5, numRB, 1)
                            SortType = SortType + DefVCov(1, numRB, 1)
                            SortNum = SortNum + DefVCov(2, numRB, 1)
                            SortCount = SortCount + DefVCov(3, numRB, 1)
                            SortRan = SortRan + DefVCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ2B
                            'they are up by more
                            X2WR = X2WR + DefVForm(1, numRB, 2)
                            X2TE = X2TE + DefVForm(2, numRB, 2)
                            X3WR = X3WR + DefVForm(3, numRB, 2)
                            X3RB = X3RB + DefVForm(4, numRB, 2)
                            X4WR = X4WR + DefVForm(5, numRB, 2)
                            SortType = SortType + DefVCov(1, numRB, 2)
                            SortNum = SortNum + DefVCov(2, numRB, 2)
                            SortCount = SortCount + DefVCov(3, numRB, 2)
                            SortRan = SortRan + DefVCov(4, numRB, 2)
                        End If
                    ' The third quarter uses FQ3A and FQ3B in the same way.
                    Case 3
                        If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ3A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefVForm(1, numRB, 1)
                            X2TE = X2TE + DefVForm(2, numRB, 1)
                            X3WR = X3WR + DefVForm(3, numRB, 1)
                            X3RB = X3RB + DefVForm(4, numRB, 1)
                            X4WR = X4WR + DefVForm(5, numRB, 1)
                            SortType = SortType + DefVCov(1, numRB, 1)
                            SortNum = SortNum + DefVCov(2, numRB, 1)
                            SortCount = SortCount + DefVCov(3, numRB, 1)
                            SortRan = SortRan + DefVCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ3B
                            'they are up by more
                            X2WR = X2WR + DefVForm(1, numRB, 2)
                            X2TE = X2TE + DefVForm(2, numRB, 2)
                            X3WR = X3WR + DefVForm(3, numRB, 2)
                            X3RB = X3RB + DefVForm(4, numRB, 2)
                            X4WR = X4WR + DefVForm(5, numRB, 2)
                            SortType = SortType + DefVCov(1, numRB, 2)
                            SortNum = SortNum + DefVCov(2, numRB, 2)
                            SortCount = SortCount + DefVCov(3, numRB, 2)
                            SortRan = SortRan + DefVCov(4, numRB, 2)
                        End If
                    ' Quarter 4 and any other Quarter value read FQ4A and FQ4B.
                    Case Else
                        If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ4A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefVForm(1, numRB, 1)
                            X2TE = X2TE + DefVForm(2, numRB, 1)
                            X3WR = X3WR + DefVForm(3, numRB, 1)
                            X3RB = X3RB + DefVForm(4, numRB, 1)
                            X4WR = X4WR + DefVForm(5, numRB, 1)
                            SortType = SortType + DefVCov(1, numRB, 1)
                            SortNum = SortNum + DefVCov(2, numRB, 1)
                            SortCount = SortCount + DefVCov(3, numRB, 1)
                            SortRan = SortRan + DefVCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ4B
                            'they are up by more
                            X2WR = X2WR + DefVForm(1, numRB, 2)
                            X2TE = X2TE + DefVForm(2, numRB, 2)
                            X3WR = X3WR + DefVForm(3, numRB, 2)
                            X3RB = X3RB + DefVForm(4, numRB, 2)
                            X4WR = X4WR + DefVForm(5, numRB, 2)
                            SortType = SortType + DefVCov(1, numRB, 2)
                            SortNum = SortNum + DefVCov(2, numRB, 2)
                            SortCount = SortCount + DefVCov(3, numRB, 2)
                            SortRan = SortRan + DefVCov(4, numRB, 2)
                        End If
                End Select
                'Check for Red Zone
                If CDbl(RunQPAdjust) >= 100 - VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/RED").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/RED
                    'We are in the red zone
                    X2WR = X2WR + DefVForm(1, numRB, 3)
                    X2TE = X2TE + DefVForm(2, numRB, 3)
                    X3WR = X3WR + DefVForm(3, numRB, 3)
                    X3RB = X3RB + DefVForm(4, numRB, 3)
                    X4WR = X4WR + DefVForm(5, numRB, 3)
                    SortType = SortType + DefVCov(1, numRB, 3)
                    SortNum = SortNum + DefVCov(2, numRB, 3)
                    SortCount = SortCount + DefVCov(3, numRB, 3)
                    SortRan = SortRan + DefVCov(4, numRB, 3)
                ElseIf CDbl(RunQPAdjust) <= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLK").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/BLK
                    'We are in BLOCK ZONE
                    X2WR = X2WR + DefVForm(1, numRB, 4)
                    X2TE = X2TE + DefVForm(2, numRB, 4)
                    X3WR = X3WR + DefVForm(3, numRB, 4)
                    X3RB = X3RB + DefVForm(4, numRB, 4)
                    X4WR = X4WR + DefVForm(5, numRB, 4)
                    SortType = SortType + DefVCov(1, numRB, 4)
                    SortNum = SortNum + DefVCov(2, numRB, 4)
                    SortCount = SortCount + DefVCov(3, numRB, 4)
                    SortRan = SortRan + DefVCov(4, numRB, 4)
                End If
            Else
                ' This home-defense branch mirrors the visitor branch above, using DefHForm,
                ' DefHCov and xmlHCoach with the same index scheme. A change to a weight rule has
                ' to be repeated in both branches to affect both sides.
                X2WR = DefHForm(1, numRB, 0)    '4 3               'OffSet Defense    Eagles     Broncos    Eagles
                X2TE = DefHForm(2, numRB, 0)    '3 4               'vForm Values      4 3        3 4        3 4
                X3WR = DefHForm(3, numRB, 0)    'SHORT             'Pass             -2         -2          4
                X3RB = DefHForm(4, numRB, 0)    'Nickel            'Run               2          2         -2
                X4WR = DefHForm(5, numRB, 0)    'Dime              'Break             0          0          0
                SortType = DefHCov(1, numRB, 0) 'MAN
                SortNum = DefHCov(2, numRB, 0) 'COMBO
                SortCount = DefHCov(3, numRB, 0) 'ZONE
                SortRan = DefHCov(4, numRB, 0) 'PREVENT
                'Look at the quarter and see if he is behind
                Select Case GlobalBritero.Quarter
                    ' The same quarter and margin tests as the visitor branch, read from the home
                    ' coach's DEFENSEDATA row chosen by numRB.
                    Case 1
                        If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ1A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefHForm(1, numRB, 1)
                            X2TE = X2TE + DefHForm(2, numRB, 1)
                            X3WR = X3WR + DefHForm(3, numRB, 1)
                            X3RB = X3RB + DefHForm(4, numRB, 1)
                            X4WR = X4WR + DefHForm(5, numRB, 1)
                            SortType = SortType + DefHCov(1, numRB, 1)
                            SortNum = SortNum + DefHCov(2, numRB, 1)
                            SortCount = SortCount + DefHCov(3, numRB, 1)
                            SortRan = SortRan + DefHCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ1B
                            'they are up by more
                            X2WR = X2WR + DefHForm(1, numRB, 2)
                            X2TE = X2TE + DefHForm(2, numRB, 2)
                            X3WR = X3WR + DefHForm(3, numRB, 2)
                            X3RB = X3RB + DefHForm(4, numRB, 2)
                            X4WR = X4WR + DefHForm(5, numRB, 2)
                            SortType = SortType + DefHCov(1, numRB, 2)
                            SortNum = SortNum + DefHCov(2, numRB, 2)
                            SortCount = SortCount + DefHCov(3, numRB, 2)
                            SortRan = SortRan + DefHCov(4, numRB, 2)
                        End If
                    Case 2
                        If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ2A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefHForm(1, numRB, 1)
                            X2TE = X2TE + DefHForm(2, numRB, 1)
                            X3WR = X3WR + DefHForm(3, numRB, 1)
                            X3RB = X3RB + DefHForm(4, numRB, 1)
                            X4WR = X4WR + DefHForm(5, numRB, 1)
                            SortType = SortType + DefHCov(1, numRB, 1)
                            SortNum = SortNum + DefHCov(2, numRB, 1)
                            SortCount = SortCount + DefHCov(3, numRB, 1)
                            SortRan = SortRan + DefHCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ2B
                            'they are up by more
                            X2WR = X2WR + DefHForm(1, numRB, 2)
                            X2TE = X2TE + DefHForm(2, numRB, 2)
                            X3WR = X3WR + DefHForm(3, numRB, 2)
                            X3RB = X3RB + DefHForm(4, numRB, 2)
                            X4WR = X4WR + DefHForm(5, numRB, 2)
                            SortType = SortType + DefHCov(1, numRB, 2)
                            SortNum = SortNum + DefHCov(2, numRB, 2)
                            SortCount = SortCount + DefHCov(3, numRB, 2)
                            SortRan = SortRan + DefHCov(4, numRB, 2)
                        End If
                    Case 3
                        If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ3A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefHForm(1, numRB, 1)
                            X2TE = X2TE + DefHForm(2, numRB, 1)
                            X3WR = X3WR + DefHForm(3, numRB, 1)
                            X3RB = X3RB + DefHForm(4, numRB, 1)
                            X4WR = X4WR + DefHForm(5, numRB, 1)
                            SortType = SortType + DefHCov(1, numRB, 1)
                            SortNum = SortNum + DefHCov(2, numRB, 1)
                            SortCount = SortCount + DefHCov(3, numRB, 1)
                            SortRan = SortRan + DefHCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ3B
                            'they are up by more
                            X2WR = X2WR + DefHForm(1, numRB, 2)
                            X2TE = X2TE + DefHForm(2, numRB, 2)
                            X3WR = X3WR + DefHForm(3, numRB, 2)
                            X3RB = X3RB + DefHForm(4, numRB, 2)
                            X4WR = X4WR + DefHForm(5, numRB, 2)
                            SortType = SortType + DefHCov(1, numRB, 2)
                            SortNum = SortNum + DefHCov(2, numRB, 2)
                            SortCount = SortCount + DefHCov(3, numRB, 2)
                            SortRan = SortRan + DefHCov(4, numRB, 2)
                        End If
                    Case Else
                        If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ4A
                            'they are behind - make the adjustment
                            X2WR = X2WR + DefHForm(1, numRB, 1)
                            X2TE = X2TE + DefHForm(2, numRB, 1)
                            X3WR = X3WR + DefHForm(3, numRB, 1)
                            X3RB = X3RB + DefHForm(4, numRB, 1)
                            X4WR = X4WR + DefHForm(5, numRB, 1)
                            SortType = SortType + DefHCov(1, numRB, 1)
                            SortNum = SortNum + DefHCov(2, numRB, 1)
                            SortCount = SortCount + DefHCov(3, numRB, 1)
                            SortRan = SortRan + DefHCov(4, numRB, 1)
                        ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4B").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ4B
                            'they are up by more
                            X2WR = X2WR + DefHForm(1, numRB, 2)
                            X2TE = X2TE + DefHForm(2, numRB, 2)
                            X3WR = X3WR + DefHForm(3, numRB, 2)
                            X3RB = X3RB + DefHForm(4, numRB, 2)
                            X4WR = X4WR + DefHForm(5, numRB, 2)
                            SortType = SortType + DefHCov(1, numRB, 2)
                            SortNum = SortNum + DefHCov(2, numRB, 2)
                            SortCount = SortCount + DefHCov(3, numRB, 2)
                            SortRan = SortRan + DefHCov(4, numRB, 2)
                        End If
                End Select
                'Check for Red Zone
                If CDbl(RunQPAdjust) >= 100 - VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/RED").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/RED
                    'We are in the red zone
                    X2WR = X2WR + DefHForm(1, numRB, 3)
                    X2TE = X2TE + DefHForm(2, numRB, 3)
                    X3WR = X3WR + DefHForm(3, numRB, 3)
                    X3RB = X3RB + DefHForm(4, numRB, 3)
                    X4WR = X4WR + DefHForm(5, numRB, 3)
                    SortType = SortType + DefHCov(1, numRB, 3)
                    SortNum = SortNum + DefHCov(2, numRB, 3)
                    SortCount = SortCount + DefHCov(3, numRB, 3)
                    SortRan = SortRan + DefHCov(4, numRB, 3)
                ElseIf CDbl(RunQPAdjust) <= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLK").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/BLK
                    'We are in BLOCK ZONE
                    X2WR = X2WR + DefHForm(1, numRB, 4)
                    X2TE = X2TE + DefHForm(2, numRB, 4)
                    X3WR = X3WR + DefHForm(3, numRB, 4)
                    X3RB = X3RB + DefHForm(4, numRB, 4)
                    X4WR = X4WR + DefHForm(5, numRB, 4)
                    SortType = SortType + DefHCov(1, numRB, 4)
                    SortNum = SortNum + DefHCov(2, numRB, 4)
                    SortCount = SortCount + DefHCov(3, numRB, 4)
                    SortRan = SortRan + DefHCov(4, numRB, 4)
                End If
            End If
            ' Clearing and hiding the caption first means the words appended by the later steps
            ' build it up from empty.
            lblDefAction.Text = ""
            lblDefAction.Visible = False
            ' Negative weights are clamped to 0 so a table entry below zero cannot shrink the sum
            ' used in the draw. A clamped weight can then never win.
            If X2WR < 0 Then X2WR = 0
            If X2TE < 0 Then X2TE = 0
            If X3WR < 0 Then X3WR = 0
            If X3RB < 0 Then X3RB = 0
            If X4WR < 0 Then X4WR = 0


            ' The HurryUp test repeats the outer one, so in practice only CommandButtonSituation 8
            ' skips the package draw here. The coverage draw after this block still runs in that
            ' case.
            If lblSpeedSetting.Text.Trim <> "HurryUp" And GlobalBritero.CommandButtonSituation <> 8 Then
                lblDefAction.Text = ""
                lblDefAction.Visible = False
                ' TotalF is a whole number from 1 to the weight sum, and the Select takes the
                ' first running total that reaches it. For example, weights 2, 3, 0, 5, 0 sum to
                ' 10: rolls 1-2 give package 6, 3-5 give package 7, and 6-10 give package 9. If
                ' every weight is 0 the roll is 1, no case matches, DPackage keeps its old value
                ' and the caption stays empty.
                TotalF = CShort(Int((Rnd(1) * (X2WR + X2TE + X3WR + X3RB + X4WR)) + 1))
                Select Case TotalF
                    Case Is <= X2WR
                        If X2WR <> 0 Then
                            GlobalBritero.DPackage = 6
                            lblDefAction.Text = "3-4 "
                        End If
                    Case Is <= X2WR + X2TE
                        If X2TE <> 0 Then
                            GlobalBritero.DPackage = 7
                            lblDefAction.Text = "4-3 "
                        End If
                    Case Is <= X2WR + X2TE + X3WR
                        If X3WR <> 0 Then
                            GlobalBritero.DPackage = 8
                            lblDefAction.Text = "Short "
                        End If
                    Case Is <= X2WR + X2TE + X3WR + X3RB
                        If X3RB <> 0 Then
                            GlobalBritero.DPackage = 9
                            lblDefAction.Text = "Nickel "
                        End If
                    Case Is <= X2WR + X2TE + X3WR + X3RB + X4WR
                        If X4WR <> 0 Then
                            GlobalBritero.DPackage = 10
                            lblDefAction.Text = "Dime "
                        End If
                End Select

                'Re-Show the Formation
                If GlobalBritero.OFormation = 14 Then Exit Sub
                ' InitialzDefense is called after DPackage is set, so it sees the newly drawn
                ' package. A failure is only reported in a message box.
                Try
                    InitialzDefense()
                Catch ErrMessage
                    MsgBox("in CoachDefense...error in InitialzDefense")
                End Try
            End If
            'Decide which coverage to use
            If SortType < 0 Then SortType = 0
            If SortNum < 0 Then SortNum = 0
            If SortCount < 0 Then SortCount = 0
            If SortRan < 0 Then SortRan = 0
            ' The coverage uses the same kind of draw, and SortRan is overwritten with the roll
            ' after its weight has gone into the sum. For example, weights 4, 2, 0, 4 give Zone on
            ' 1-4, Man on 5-6 and Prevent on 7-10. If all four weights are 0 the roll is 1, no
            ' explicit case matches, and Case Else picks Prevent.
            SortRan = CShort(Int((Rnd(1) * (SortType + SortNum + SortCount + SortRan)) + 1))
            Select Case SortRan
                Case Is <= SortType
                    ' The cover value goes to VDefCover when the home team has the ball, because
                    ' the visitor is defending. Slots 4 to 10 except 5 then get that coverage's
                    ' DSpecial code, which leaves slot 5 free for the key step below and leaves
                    ' slots 0 to 3 unchanged.
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                        GlobalBritero.VDefCover = 0
                    Else
                        GlobalBritero.HDefCover = 0
                    End If
                    'set the DSpecial()
                    For X = 4 To 10
                        If X <> 5 Then GlobalBritero.DSpecial(X) = 0
                    Next X
                    ' The coverage word is appended after the package word, giving a caption such
                    ' as "Nickel Zone ".
                    lblDefAction.Text = lblDefAction.Text & "Zone "
                Case Is <= SortType + SortNum
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                        GlobalBritero.VDefCover = 1
                    Else
                        GlobalBritero.HDefCover = 1
                    End If
                    'set the DSpecial()
                    For X = 4 To 10
                        ' Man coverage marks slots 4 to 10 (except 5) with 31. Every coverage code
                        ' is below 34, so those players stay eligible for blitzing later on.
                        If X <> 5 Then GlobalBritero.DSpecial(X) = 31
                    Next X
                    lblDefAction.Text = lblDefAction.Text & "Man "
                Case Is <= SortType + SortNum + SortCount
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                        GlobalBritero.VDefCover = 2
                    Else
                        GlobalBritero.HDefCover = 2
                    End If
                    'set the DSpecial()
                    For X = 4 To 10
                        ' Combo coverage uses code 32 on the same slots.
                        If X <> 5 Then GlobalBritero.DSpecial(X) = 32
                    Next X
                    lblDefAction.Text = lblDefAction.Text & "Combo "
                Case Else
                    If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
                        GlobalBritero.VDefCover = 3
                    Else
                        GlobalBritero.HDefCover = 3
                    End If
                    'set the DSpecial()
                    For X = 4 To 10
                        ' Prevent coverage uses code 33 on the same slots. This is also the
                        ' fallback when every coverage weight is 0.
                        If X <> 5 Then GlobalBritero.DSpecial(X) = 33
                    Next X
                    lblDefAction.Text = lblDefAction.Text & "Prevent "
            End Select
        End If

        ' The key, double-team and blitz chances are percentages built the same way as the
        ' weights: base KEY, TM2 and BLITZ values, plus the A or B additions under the same
        ' quarter margin tests, plus the RED or BLK zone additions. This block sits outside the
        ' HurryUp test, so it runs in every mode.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            ' Val returns a Double, and storing it in a Short rounds it to the nearest whole
            ' number, with halves going to the even one. For example, KEY 20 plus AKEY 10 plus
            ' KEYRED 5 gives LookatData 35, a 35 percent chance of a key.
            LookatData = VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/KEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/KEY
            KeyAdjust = VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/TM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/TM2
            JunkAdjust = VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BLITZ
            'Look at the quarter and see if he is behind
            Select Case GlobalBritero.Quarter
                Case 1
                    ' Uses the same FQ1A and FQ1B margin tests as the package weights, so a given
                    ' score state adjusts the package, coverage, key, double-team and blitz values
                    ' together.
                    If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ1A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
                Case 2
                    If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ2A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
                Case 3
                    If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ3A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
                Case Else
                    If YardAdjust >= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ4A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
            End Select
            'Check for red zone
            If CDbl(RunQPAdjust) >= 100 - VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/RED").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/RED
                'We are in the red zone
                LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/KEYRED").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/KEYRED
                ' In the red zone the double-team chance gets TM2RED added, and the blitz chance
                ' gets BLITZRED on the next line.
                KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/TM2RED").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/TM2RED
                JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLITZRED").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BLITZRED
            ElseIf CDbl(RunQPAdjust) <= VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLK").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/BLK
                'We are in BLOCK ZONE
                LookatData = LookatData + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/KEYBLK").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/KEYBLK
                ' In the block zone the TM2BLK and BLITZBLK additions apply instead. The two zones
                ' are mutually exclusive because of the ElseIf.
                KeyAdjust = KeyAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/TM2BLK").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/TM2BLK
                JunkAdjust = JunkAdjust + VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLITZBLK").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BLITZBLK
            End If
        Else
            ' The same chance build for the home defense, read from xmlHCoach.
            LookatData = VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/KEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/KEY
            KeyAdjust = VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/TM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/TM2
            JunkAdjust = VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BLITZ
            'Look at the quarter and see if he is behind
            Select Case GlobalBritero.Quarter
                Case 1
                    ' First-quarter margin test for the home defense, with the same A/B precedence
                    ' as above.
                    If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ1A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ1B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
                Case 2
                    If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ2A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ2B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
                Case 3
                    If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ3A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ3B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
                Case Else
                    If YardAdjust >= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4A").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/FQ4A
                        'they are behind - make the adjustment
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/AKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/AKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ATM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ATM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/ABLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/ABLITZ
                    ElseIf YardAdjust <= -VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/FQ4B").InnerText.Trim) Then
                        'they are up by more
                        LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BKEY").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BKEY
                        KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BTM2").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BTM2
                        JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BBLITZ").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BBLITZ
                    End If
            End Select
            'Check for red zone
            If CDbl(RunQPAdjust) >= 100 - VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/RED").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/RED
                'We are in the red zone
                LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/KEYRED").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/KEYRED
                ' Red-zone double-team and blitz additions for the home defense.
                KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/TM2RED").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/TM2RED
                JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLITZRED").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BLITZRED
            ElseIf CDbl(RunQPAdjust) <= VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLK").InnerText.Trim) Then '/COACHDATA/DEFENSEDATA[1]/BLK
                'We are in BLOCK ZONE
                LookatData = LookatData + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/KEYBLK").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/KEYBLK
                KeyAdjust = KeyAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/TM2BLK").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/TM2BLK
                JunkAdjust = JunkAdjust + VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & numRB & "]/BLITZBLK").InnerText.Trim) '/COACHDATA/DEFENSEDATA[1]/BLITZBLK
            End If
        End If
        'Loot on Special Coverages
        TotalF = CShort(Int((Rnd(1) * 100) + 1))
        ' The roll runs from 1 to 100, so a LookatData of 0 or less never keys and 100 or more
        ' always does.
        If TotalF <= LookatData Then
            ' Each candidate's weight is (RatA - 5) + (RatB - 5) for offense slot 4 or slot 5. For
            ' example, ratings 8 and 7 give 5, and ratings 6 and 6 give 2, so rolls 1-5 key slot 4
            ' and rolls 6-7 key slot 5.
            Key4Adjust = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatA").InnerText.Trim) - 5
            Key4Adjust = Key4Adjust + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatB").InnerText.Trim) - 5)
            Key5Adjust = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatA").InnerText.Trim) - 5
            Key5Adjust = Key5Adjust + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatB").InnerText.Trim) - 5)
            TotalF = CShort(Int((Rnd(1) * (Key4Adjust + Key5Adjust)) + 1))
            If TotalF <= Key4Adjust Then
                ' Both outcomes are written only to defensive slot 5: 34 for offense slot 4 and 35
                ' for offense slot 5. The coverage loops leave that slot alone, so nothing above
                ' overwrites it.
                GlobalBritero.DSpecial(5) = 34
                lblDefAction.Text = lblDefAction.Text & "Key " & GlobalBritero.OffenseName(4) & " "
            ElseIf TotalF <= Key4Adjust + Key5Adjust Then
                GlobalBritero.DSpecial(5) = 35
                lblDefAction.Text = lblDefAction.Text & "Key " & GlobalBritero.OffenseName(5) & " "
            End If
        End If
        ' A separate 1-100 roll is made against KeyAdjust, built from TM2 and its additions. It is
        ' independent of whether a key was chosen.
        TotalF = CShort(Int((Rnd(1) * 100) + 1))
        If TotalF <= KeyAdjust Then
            'loot on 2 TM
            X2WR = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatC").InnerText.Trim) - 5
            X2WR = X2WR + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatD").InnerText.Trim) - 5)
            X2WR = X2WR + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatE").InnerText.Trim) - 5)
            X2TE = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatC").InnerText.Trim) - 5
            X2TE = X2TE + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatD").InnerText.Trim) - 5)
            X2TE = X2TE + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatE").InnerText.Trim) - 5)
            X3WR = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatC").InnerText.Trim) - 5
            X3WR = X3WR + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatD").InnerText.Trim) - 5)
            X3WR = X3WR + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatE").InnerText.Trim) - 5)
            X3RB = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatC").InnerText.Trim) - 5
            X3RB = X3RB + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatD").InnerText.Trim) - 5)
            X3RB = X3RB + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatE").InnerText.Trim) - 5)
            X4WR = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatC").InnerText.Trim) - 5
            X4WR = X4WR + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatD").InnerText.Trim) - 5)
            X4WR = X4WR + (VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatE").InnerText.Trim) - 5)
            ' The running-total draw works as before. For example, weights 4, 1, 0, 2, 3 give
            ' cumulative totals 4, 5, 5, 7, 10: roll 1-4 writes 38, roll 5 writes 39, rolls 6-7
            ' write 41 (skipping the zero-weight slot 3) and rolls 8-10 write 42.
            TotalF = CShort(Int((Rnd(1) * (X2WR + X2TE + X3WR + X3RB + X4WR)) + 1))
            If TotalF <= X2WR Then
                ' Every double-team code goes into DSpecial(10), replacing the coverage code set
                ' there. Being 34 or above, it also keeps slot 10 out of the blitz draw.
                GlobalBritero.DSpecial(10) = 38
                lblDefAction.Text = lblDefAction.Text & "2-Tm " & GlobalBritero.OffenseName(1) & " "
            ElseIf TotalF <= X2WR + X2TE Then
                GlobalBritero.DSpecial(10) = 39
                lblDefAction.Text = lblDefAction.Text & "2-Tm " & GlobalBritero.OffenseName(2) & " "
            ElseIf TotalF <= X2WR + X2TE + X3WR Then
                GlobalBritero.DSpecial(10) = 40
                lblDefAction.Text = lblDefAction.Text & "2-Tm " & GlobalBritero.OffenseName(3) & " "
            ElseIf TotalF <= X2WR + X2TE + X3WR + X3RB Then
                GlobalBritero.DSpecial(10) = 41
                lblDefAction.Text = lblDefAction.Text & "2-Tm " & GlobalBritero.OffenseName(4) & " "
            ElseIf TotalF <= X2WR + X2TE + X3WR + X3RB + X4WR Then
                GlobalBritero.DSpecial(10) = 42
                lblDefAction.Text = lblDefAction.Text & "2-Tm " & GlobalBritero.OffenseName(5) & " "
            End If
        End If

        'now determine if you should add anything to your blitz adjustment
        j = 0
        ' j counts slots 0 to 10 whose DZone is below 7. With fewer than four such slots the blitz
        ' chance doubles, for example from 15 to 30.
        For X = 0 To 10
            If GlobalBritero.DZone(X) < 7 Then j = j + 1
        Next X
        If j < 4 Then JunkAdjust = JunkAdjust * 2

        ' There are up to three blitz rounds. Round X goes ahead only if its roll is at most
        ' JunkAdjust \ X (integer division), so JunkAdjust 30 gives thresholds of 30, 15 and 10
        ' percent. The first failed roll ends all rounds.
        For X = 1 To 3
            TotalF = CShort(Int((Rnd(1) * 100) + 1))
            If TotalF > JunkAdjust \ X Then Exit For

            'Lets Do the Blitz
            For X2 = 3 To 10
                ' SortArray is cleared each round. A slot from 3 to 10 is eligible only with DZone
                ' 8 or more and DSpecial below 34, which skips anyone already keying,
                ' double-teaming or blitzing. Its weight is that defender's RatB minus 1, so RatB
                ' 6 weighs 5.
                SortArray(X2) = 0
                If GlobalBritero.DZone(X2) >= 8 And GlobalBritero.DSpecial(X2) < 34 Then SortArray(X2) = VB.Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.DefenseNumber(X2) & "]/RatB").InnerText.Trim) - 1
            Next X2
            ' The roll runs from 1 to the summed weights. If no slot is eligible the sum is 0, the
            ' roll is 1, no running total reaches it, and nobody is marked.
            TotalF = CShort(Int((Rnd(1) * (SortArray(3) + SortArray(4) + SortArray(5) + SortArray(6) + SortArray(7) + SortArray(8) + SortArray(9) + SortArray(10))) + 1))
            SortCount = 0
            For X2 = 3 To 10
                ' The first slot whose running total reaches the roll is marked with 36. That
                ' value is 34 or above, so the same defender gets no weight in the next round.
                SortCount = SortCount + SortArray(X2)
                'did we blitz?
                If TotalF <= SortCount And GlobalBritero.DSpecial(X2) < 34 Then
                    GlobalBritero.DSpecial(X2) = 36
                    lblDefAction.Text = lblDefAction.Text & "Blitz " & GlobalBritero.DefenseName(X2) & " "
                    Exit For
                End If
            Next X2
        Next X

        ' Chalkboard entries are read as CHALKBOARD[1], [2] and so on from the defending coach's
        ' XML. An entry counts only when its FORMATION plus 6 equals the DPackage chosen above,
        ' and its weight is FREQSTD, FREQSHT or FREQLNG according to numRB. Non-matching entries
        ' keep a weight of 0.
        If GlobalBritero.OffensiveTeam = lblHome.Text.Trim Then
            X = 0
            Do
                X = X + 1
                SortArr(X) = 0
                ' The scan ends by exception. Once X passes the last entry, SelectSingleNode
                ' returns Nothing and reading InnerText throws, so the Catch records PlayCount as
                ' X - 1, the number of entries. If X reaches 2000 without a failure, PlayCount
                ' stays 0 and no chalkboard play is used.
                Try
                    If GlobalBritero.DPackage = (CDbl(VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FORMATION").InnerText.Trim)) + 6) Then '/COACHDATA/CHALKBOARD[1]/FORMATION
                        Select Case numRB
                            Case 1 'standard set
                                SortArr(X) = CDbl(VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FREQSTD").InnerText.Trim)) '/COACHDATA/CHALKBOARD[1]/FREQSTD
                            Case 2 'Shotgun set
                                SortArr(X) = CDbl(VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FREQSHT").InnerText.Trim)) '/COACHDATA/CHALKBOARD[1]/FREQSHT
                            Case 3 'bigset
                                SortArr(X) = CDbl(VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FREQLNG").InnerText.Trim)) '/COACHDATA/CHALKBOARD[1]/FREQLNG
                        End Select
                    End If
                Catch
                    PlayCount = CShort(X - 1)
                    Exit Do
                End Try
            Loop While X < 2000
            If PlayCount > 2000 Then PlayCount = 2000
            If PlayCount > 0 Then 'We have a good idea on numbers
                SortRan = 0
                For X = 1 To PlayCount
                    ' PlayTotal sums the matching weights. For example, entries weighted 0, 30 and
                    ' 10 give 40.
                    PlayTotal = PlayTotal + SortArr(X)
                Next X
                If PlayTotal > 0 Then
                    SortCount = 0
                    ' The roll is made before the USECHALKBOARD gate. That gate is a 1-100 percent
                    ' check deciding whether a chalkboard play overrides everything chosen so far.
                    SortRan = CShort(Int((Rnd(1) * PlayTotal) + 1))
                    If Int((Rnd(1) * 100) + 1) <= CDbl(VB.Val(xmlVCoach.SelectSingleNode("/COACHDATA/USECHALKBOARD").InnerText.Trim)) Then '/COACHDATA/USECHALKBOARD
                        For X = 1 To PlayCount
                            SortCount = SortCount + SortArr(X)
                            ' With weights 0, 30 and 10, rolls 1-30 pick entry 2 and rolls 31-40
                            ' pick entry 3. The positive-weight check means an entry that does not
                            ' match the package can never be chosen.
                            If SortRan <= SortCount And SortArr(X) > 0 Then
                                ' Choosing an entry replaces the whole caption with PLAYNAME. The
                                ' loop below then overwrites DZone and DSpecial for all eleven
                                ' slots 0 to 10 from DEFBEG[1..11] and DEFEND[1..11], discarding
                                ' the coverage, key, double-team and blitz marks set above.
                                lblDefAction.Text = xmlVCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/PLAYNAME").InnerText.Trim '/COACHDATA/CHALKBOARD[1]/PLAYNAME
                                For S = 1 To 11
                                    ' These CShort conversions are outside any Try, so a missing
                                    ' DEFBEG or DEFEND node, or a non-numeric value in one, raises
                                    ' an exception out of this method.
                                    GlobalBritero.DZone(S - 1) = CShort(xmlVCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/DEFBEG[" & S & "]").InnerText.Trim) '/COACHDATA/CHALKBOARD[1]/DEFBEG[1]
                                    GlobalBritero.DSpecial(S - 1) = CShort(xmlVCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/DEFEND[" & S & "]").InnerText.Trim) '/COACHDATA/CHALKBOARD[1]/DEFEND[1]
                                Next S
                                Exit For
                            End If
                        Next X
                    End If
                End If
            End If
        Else
            ' This is the home coach's chalkboard scan. It matches on FORMATION plus 5 rather than
            ' plus 6, so a given FORMATION number pairs with a DPackage one lower than on the
            ' visitor side.
            X = 0
            Do
                X = X + 1
                SortArr(X) = 0
                Try
                    If GlobalBritero.DPackage = (CDbl(VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FORMATION").InnerText.Trim)) + 5) Then '/COACHDATA/CHALKBOARD[1]/FORMATION
                        Select Case numRB
                            Case 1 'standard set
                                SortArr(X) = CDbl(VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FREQSTD").InnerText.Trim)) '/COACHDATA/CHALKBOARD[1]/FREQSTD
                            Case 2 'Shotgun set
                                SortArr(X) = CDbl(VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FREQSHT").InnerText.Trim)) '/COACHDATA/CHALKBOARD[1]/FREQSHT
                            Case 3 'bigset
                                SortArr(X) = CDbl(VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/FREQLNG").InnerText.Trim)) '/COACHDATA/CHALKBOARD[1]/FREQLNG
                        End Select
                    End If
                Catch
                    ' As on the visitor side, the first missing CHALKBOARD node ends the scan and
                    ' fixes PlayCount at the number of entries read.
                    PlayCount = CShort(X - 1)
                    Exit Do
                End Try
            Loop While X < 2000
            If PlayCount > 2000 Then PlayCount = 2000
            If PlayCount > 0 Then 'We have a good idea on numbers
                SortRan = 0
                For X = 1 To PlayCount
                    PlayTotal = PlayTotal + SortArr(X)
                Next X
                If PlayTotal > 0 Then
                    SortCount = 0
                    ' This roll and the USECHALKBOARD gate that follows work as in the visitor
                    ' branch, using the home coach's own percentage.
                    SortRan = CShort(Int((Rnd(1) * PlayTotal) + 1))
                    If Int((Rnd(1) * 100) + 1) <= CDbl(VB.Val(xmlHCoach.SelectSingleNode("/COACHDATA/USECHALKBOARD").InnerText.Trim)) Then '/COACHDATA/USECHALKBOARD
                        For X = 1 To PlayCount
                            SortCount = SortCount + SortArr(X)
                            If SortRan <= SortCount And SortArr(X) > 0 Then
                                ' This overwrites the caption and all eleven DZone and DSpecial
                                ' slots from the chosen home entry, with the same exception
                                ' behaviour for bad values.
                                lblDefAction.Text = xmlHCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/PLAYNAME").InnerText.Trim '/COACHDATA/CHALKBOARD[1]/PLAYNAME
                                For S = 1 To 11
                                    GlobalBritero.DZone(S - 1) = CShort(xmlHCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/DEFBEG[" & S & "]").InnerText.Trim) '/COACHDATA/CHALKBOARD[1]/DEFBEG[1]
                                    GlobalBritero.DSpecial(S - 1) = CShort(xmlHCoach.SelectSingleNode("/COACHDATA/CHALKBOARD[" & X & "]/DEFEND[" & S & "]").InnerText.Trim) '/COACHDATA/CHALKBOARD[1]/DEFEND[1]
                                Next S
                                Exit For
                            End If
                        Next X
                    End If
                End If
            End If
        End If

        ' DefReady runs on every path that reaches this line, after any chalkboard play has
        ' replaced DZone and DSpecial, so it sees the final assignments. Unlike the call in the
        ' punt path, it is not wrapped in a Try.
        DefReady()
    End Sub
End Class
