' Copies the settings shown on the options form into the shared GameOption record, then writes
' that record to the game options file. SaveOptions reads each control once, in a fixed order.
' Numeric boxes and sliders are copied straight across, checkboxes become "Y" or "N" strings, and
' each radio group becomes a small numeric code. The record is written only by the closing
' FilePut, at record GameOptionCurrent of file number GameOptionNum, so that file must already be
' open through FileOpen before this runs. An exception in any earlier step leaves the file
' untouched while GameOption is left partly updated.
Imports System.Math
Imports System.IO
Partial Public Class frmGameOptions
    Inherits System.Windows.Forms.Form

#Region "Save Game Options File"

    '=================================================================
    '  SAVE GAME OPTIONS FILE
    '=================================================================
    Public Sub SaveOptions()

        '=================================================================
        '  UTILITY OPTIONS
        '=================================================================
        GameOption.StopClockOB(1) = numQOB1.Value
        ' Together with the line above, the four quarter spin boxes fill StopClockOB slots 1 to 4;
        ' nothing in this method writes slot 0.
        GameOption.StopClockOB(2) = numQOB2.Value
        GameOption.StopClockOB(3) = numQOB3.Value
        GameOption.StopClockOB(4) = numQOB4.Value
        ' NumericUpDown.Value is a Decimal, so it is converted to the field's own type on
        ' assignment, as are all the spin-box copies further down.
        GameOption.TimePerPlayAdjuster = numTimePerPlayAdjuster.Value
        ' The field picture's Tag must be set before saving, because calling ToString on a Nothing
        ' Tag throws NullReferenceException and the record would then never reach the file.
        GameOption.FieldImage = picField.Tag.ToString.Trim()

        '=================================================================
        '  GAME OPTIONS
        '=================================================================
        If (rdoKO30.Checked = True) Then
            ' In an ElseIf chain the first checked button wins, giving 1, 2 or 3 in the order 30,
            ' 35, 40. If none is checked, KickoffYL keeps whatever value it already held.
            GameOption.KickoffYL = 1
        ElseIf (rdoKO35.Checked = True) Then
            GameOption.KickoffYL = 2
        ElseIf (rdoKO40.Checked = True) Then
            GameOption.KickoffYL = 3
        End If

        If (rdo2PtYes.Checked = True) Then
            ' Codes are 1 for the Yes button, 2 for No and 3 for the YesFrom2 button, so 2 here
            ' means No and does not follow a 0/1 boolean sense.
            GameOption.TwoPointConversion = 1
        ElseIf (rdo2PtNo.Checked = True) Then
            GameOption.TwoPointConversion = 2
        ElseIf (rdo2PtYesFrom2.Checked = True) Then
            GameOption.TwoPointConversion = 3
        End If

        If (rdoFGSpot.Checked = True) Then
            ' Same ElseIf pattern: Spot gives 1, LOS gives 2, the 20 button gives 3, and with none
            ' checked the old value stays.
            GameOption.MissedFG = 1
        ElseIf (rdoFGLOS.Checked = True) Then
            GameOption.MissedFG = 2
        ElseIf (rdoFG20.Checked = True) Then
            GameOption.MissedFG = 3
        End If

        ' These are separate If blocks rather than ElseIf. If both buttons were checked, the later
        ' assignment of 2 would win; if neither is checked, GoalPost is left as it was.
        If (rdoGoalPostsBack.Checked = True) Then
            GameOption.GoalPost = 1
        End If
        If (rdoGoalPostsGoalLine.Checked = True) Then
            GameOption.GoalPost = 2
        End If

        ' Coach codes run 1, 2, 3 and then jump to 5 through 8, so no button here assigns 4. When
        ' no button is checked, the previous value is kept, whatever it is.
        If (rdoVCoachPre.Checked = True) Then
            GameOption.VComputerCoach = 1
        ElseIf (rdoVCoachHuman.Checked = True) Then
            GameOption.VComputerCoach = 2
        ElseIf (rdoVCoachExport.Checked = True) Then
            GameOption.VComputerCoach = 3
        ElseIf (rdoVCoachBud.Checked = True) Then
            GameOption.VComputerCoach = 5
        ElseIf (rdoVCoachJohn.Checked = True) Then
            GameOption.VComputerCoach = 6
        ElseIf (rdoVCoachChuck.Checked = True) Then
            GameOption.VComputerCoach = 7
        ElseIf (rdoVCoachTom.Checked = True) Then
            GameOption.VComputerCoach = 8
        End If

        ' The home coach uses the same code table as the visiting coach, read from the H buttons.
        If (rdoHCoachPre.Checked = True) Then
            GameOption.HComputerCoach = 1
        ElseIf (rdoHCoachHuman.Checked = True) Then
            GameOption.HComputerCoach = 2
        ElseIf (rdoHCoachExport.Checked = True) Then
            GameOption.HComputerCoach = 3
        ElseIf (rdoHCoachBud.Checked = True) Then
            GameOption.HComputerCoach = 5
        ElseIf (rdoHCoachJohn.Checked = True) Then
            GameOption.HComputerCoach = 6
        ElseIf (rdoHCoachChuck.Checked = True) Then
            GameOption.HComputerCoach = 7
        ElseIf (rdoHCoachTom.Checked = True) Then
            GameOption.HComputerCoach = 8
        End If

        ' Five independent checks give codes 1 to 5. The last checked button in this order decides
        ' the value, and with none checked OTOptions is unchanged.
        If (rdoOTOne.Checked = True) Then
            GameOption.OTOptions = 1
        End If
        If (rdoOTNone.Checked = True) Then
            GameOption.OTOptions = 2
        End If
        If (rdoOTContinuous.Checked = True) Then
            GameOption.OTOptions = 3
        End If
        If (rdoOT2013.Checked = True) Then
            GameOption.OTOptions = 4
        End If
        If (rdoOT2013Continuous.Checked = True) Then
            GameOption.OTOptions = 5
        End If

        ' Autoplay is reset to 0 on every save regardless of any control, so a nonzero value set
        ' elsewhere is not carried into the written record.
        GameOption.Autoplay = 0

        '=================================================================
        '  PLAY BY PLAY
        '=================================================================
        If (rdoPBPMinimal.Checked = True) Then
            ' Only two codes exist here: 0 for the Minimal button and 1 for Normal.
            GameOption.PlayByPlaySystem = 0
        ElseIf (rdoPBPNormal.Checked = True) Then
            GameOption.PlayByPlaySystem = 1
        End If

        '=================================================================
        '  FATIGUE SYSTEM
        '=================================================================
        If (rdoFatigueOn.Checked = True) Then
            ' The sense is inverted: the On button stores 0 and Off stores 1. The weather group
            ' below follows the same pattern, so code reading these fields must treat 0 as
            ' enabled.
            GameOption.FatigueSystem = 0
        ElseIf (rdoFatigueOff.Checked = True) Then
            GameOption.FatigueSystem = 1
        End If

        '=================================================================
        '  WEATHER SYSTEM
        '=================================================================
        If (rdoWeatherOn.Checked = True) Then
            GameOption.WeatherSystem = 0
        ElseIf (rdoWeatherOff.Checked = True) Then
            GameOption.WeatherSystem = 1
        End If

        '=================================================================
        '  DEFER
        '=================================================================
        If (rdoDeferNot.Checked = True) Then
            ' Defer uses the direct sense: 0 for the Not button, 1 for Allow.
            GameOption.Defer = 0
        ElseIf (rdoDeferAllow.Checked = True) Then
            GameOption.Defer = 1
        End If

        '=================================================================
        '  MONTH
        '=================================================================
        If (rdoMonthJan.Checked = True) Then
            ' Twelve independent checks map the January button to 1 through the December button to
            ' 12. With none checked, Month keeps its old value.
            GameOption.Month = 1
        End If
        If (rdoMonthFeb.Checked = True) Then
            GameOption.Month = 2
        End If
        If (rdoMonthMar.Checked = True) Then
            GameOption.Month = 3
        End If
        If (rdoMonthApr.Checked = True) Then
            GameOption.Month = 4
        End If
        If (rdoMonthMay.Checked = True) Then
            GameOption.Month = 5
        End If
        If (rdoMonthJune.Checked = True) Then
            GameOption.Month = 6
        End If
        If (rdoMonthJuly.Checked = True) Then
            GameOption.Month = 7
        End If
        If (rdoMonthAug.Checked = True) Then
            GameOption.Month = 8
        End If
        If (rdoMonthSep.Checked = True) Then
            GameOption.Month = 9
        End If
        If (rdoMonthOct.Checked = True) Then
            GameOption.Month = 10
        End If
        If (rdoMonthNov.Checked = True) Then
            GameOption.Month = 11
        End If
        If (rdoMonthDec.Checked = True) Then
            GameOption.Month = 12
        End If

        '=================================================================
        '  PLAY TIMER
        '=================================================================
        If (rdoPlayClock25.Checked = True) Then
            ' The play clock is stored as an index, not in seconds: the six buttons give 0 to 5 in
            ' name order, so the 40 button, the fourth, stores 3.
            GameOption.PlayClock = 0
        End If
        If (rdoPlayClock30.Checked = True) Then
            GameOption.PlayClock = 1
        End If
        If (rdoPlayClock35.Checked = True) Then
            GameOption.PlayClock = 2
        End If
        If (rdoPlayClock40.Checked = True) Then
            GameOption.PlayClock = 3
        End If
        If (rdoPlayClock45.Checked = True) Then
            GameOption.PlayClock = 4
        End If
        If (rdoPlayClock50.Checked = True) Then
            GameOption.PlayClock = 5
        End If

        '=================================================================
        '  PENALTIES - OFFENSE
        '=================================================================
        GameOption.OHolding = numOHolding.Value
        If (chkOHolding.Checked = True) Then
            GameOption.OHoldingLOD = "Y"
        Else
            GameOption.OHoldingLOD = "N"
        End If
        GameOption.OFalseStart = numOFalseStart.Value
        If (chkOFalseStart.Checked = True) Then
            GameOption.OFalseStartLOD = "Y"
        Else : GameOption.OFalseStartLOD = "N"
        End If
        GameOption.OPassInterference = numOPassInterference.Value
        If (chkOPassInterference.Checked = True) Then
            GameOption.OPassInterferenceLOD = "Y"
        Else
            GameOption.OPassInterferenceLOD = "N"
        End If
        GameOption.ODelay = numODelay.Value
        If (chkODelay.Checked = True) Then
            GameOption.ODelayLOD = "Y"
        Else
            GameOption.ODelayLOD = "N"
        End If
        GameOption.OGrounding = numOGrounding.Value
        If (chkOGrounding.Checked = True) Then
            GameOption.OGroundingLOD = "Y"
        Else
            GameOption.OGroundingLOD = "N"
        End If
        GameOption.OPersonalFoul = numOPersonalFoul.Value
        If (chkOPersonalFoul.Checked = True) Then
            GameOption.OPersonalFoulLOD = "Y"
        Else
            GameOption.OPersonalFoulLOD = "N"
        End If

        '=================================================================
        '  PENALTIES - DEFENSE
        '=================================================================
        GameOption.DHolding = numDHolding.Value
        If (chkDHolding.Checked = True) Then
            GameOption.DHolding1ST = "Y"
        Else
            GameOption.DHolding1ST = "N"
        End If
        GameOption.DOffsides = numDOffsides.Value
        If (chkDOffsides.Checked = True) Then
            GameOption.DOffsides1ST = "Y"
        Else
            GameOption.DOffsides1ST = "N"
        End If
        ' The pass interference yardage goes to DPassInerference, while its flag goes to
        ' DPassInterference1ST.
        GameOption.DPassInerference = numDPassInterference.Value
        If (chkDPassInterference.Checked = True) Then
            GameOption.DPassInterference1ST = "Y"
        Else
            GameOption.DPassInterference1ST = "N"
        End If
        GameOption.DTooManyMen = numDTooManyMen.Value
        If (chkDTooManyMen.Checked = True) Then
            GameOption.DTooManyMen1ST = "Y"
        Else
            GameOption.DTooManyMen1ST = "N"
        End If
        GameOption.DFaceMaskMinor = numDFaceMaskMinor.Value
        If (chkDFaceMaskMinor.Checked = True) Then
            GameOption.DFaceMaskMinor1ST = "Y"
        Else
            GameOption.DFaceMaskMinor1ST = "N"
        End If
        GameOption.DFaceMaskMajor = numDFaceMaskMajor.Value
        If (chkDFaceMaskMajor.Checked = True) Then
            GameOption.DFaceMaskMajor1ST = "Y"
        Else
            GameOption.DFaceMaskMajor1ST = "N"
        End If
        GameOption.DPersonalFoul = numDPersonalFoul.Value
        If (chkDPersonalFoul.Checked = True) Then
            GameOption.DPersonalFoul1ST = "Y"
        Else
            GameOption.DPersonalFoul1ST = "N"
        End If

        '=================================================================
        '  QUARTER LENGTH & OVERTIME
        '=================================================================
        GameOption.TimeQuarter = numTimeQuarter.Value
        ' The overtime period length comes from its own spin box, separate from the regular
        ' quarter length on the line above.
        GameOption.TimeQuarterOT = numTimeQuarterOT.Value
        ' Three touchback values are kept apart, one each for kickoffs, punts and all other cases,
        ' each copied straight from its spin box.
        GameOption.TouchbackKickoff = numTBKickoff.Value
        GameOption.TouchbackPunt = numTBPunt.Value
        GameOption.TouchbackOther = numTBOther.Value

        '=================================================================
        '  STOP CLOCK FOR TWO MINUTE WARNING
        '=================================================================
        If (rdo2MinYes.Checked = True) Then
            ' Any state other than the Yes button being checked, including no button checked at
            ' all, stores "N".
            GameOption.TwoMinuteWarning = "Y"
        Else
            GameOption.TwoMinuteWarning = "N"
        End If

        '=================================================================
        '  STOP CLOCK OTHER REASONS
        '=================================================================
        If (rdoStop1stYes.Checked = True) Then
            ' The same Yes-or-else-"N" rule applies to stopping the clock, so this flag is always
            ' overwritten on save.
            GameOption.StopClock1st = "Y"
        Else
            GameOption.StopClock1st = "N"
        End If

        '=================================================================
        '  KICK OB
        '=================================================================
        GameOption.KickOB = numKOB.Value
        ' The kick-out-of-bounds yardage is paired with a rekick flag, stored as "Y" when the box
        ' is checked and "N" otherwise.
        If chkKOB.Checked = True Then
            GameOption.KickOBRekick = "Y"
        Else
            GameOption.KickOBRekick = "N"
        End If

        '=================================================================
        '  PLAY BY PLAY
        '=================================================================
        GameOption.PBPDelay = numPBPDelay.Value
        ' The font size is copied straight from its spin box, like the delay on the line above,
        ' with the same implicit Decimal conversion.
        GameOption.PBPFontSize = numPBPFontSize.Value

        '=================================================================
        '  INDEXES
        '=================================================================
        GameOption.FGIndex = CShort(trkFGIndex.Value)
        ' TrackBar.Value is an Integer, and CShort narrows it to Short. Like the FG index line
        ' above, this throws OverflowException if the value lies outside -32768 to 32767.
        GameOption.RunIndex = CShort(trkRunIndex.Value)

        '=================================================================
        '  PLAYER ICON SIZE
        '=================================================================
        If (rdoPlayerSizeLg.Checked = True) Then
            ' Icon size codes run downward: large 2, medium 1, small 0. As separate If blocks, the
            ' last checked button wins and none checked leaves the old code.
            GameOption.PlayerIconSize = 2
        End If
        If (rdoPlayerSizeMd.Checked = True) Then
            GameOption.PlayerIconSize = 1
        End If
        If (rdoPlayerSizeSm.Checked = True) Then
            GameOption.PlayerIconSize = 0
        End If

        '=================================================================
        '  COACH RESPONSIBILITY
        '=================================================================
        If (rdoVCoachOff.Checked = True) Then
            ' Unlike most groups here, the Else branch always assigns a value: any state other
            ' than the Off or Def button being checked, including neither, stores 0.
            GameOption.VCoachResponsibility = 1
        ElseIf (rdoVCoachDef.Checked = True) Then
            GameOption.VCoachResponsibility = 2
        Else
            GameOption.VCoachResponsibility = 0
        End If

        ' The home coach uses the identical 1/2/0 rule, so both responsibility fields are always
        ' written on every save.
        If (rdoHCoachOff.Checked = True) Then
            GameOption.HCoachResponsibility = 1
        ElseIf (rdoHCoachDef.Checked = True) Then
            GameOption.HCoachResponsibility = 2
        Else
            GameOption.HCoachResponsibility = 0
        End If

        '=================================================================
        '  INJURY REDUCER
        '=================================================================
        GameOption.InjuryReducer = numInjuryReducer.Value

        '=================================================================
        '  SAVE OPTIONS UTILITY
        '=================================================================
        FilePut(GameOptionNum, GameOption, GameOptionCurrent)

    End Sub

#End Region

End Class
