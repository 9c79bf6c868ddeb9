' ShowOptions reads the current team record and the game option record with FileGet, then copies
' each stored setting into the form's controls. Several out-of-range values (overtime length,
' touchbacks, kick out of bounds, play-by-play delay and font size, FG index) are replaced with
' defaults in the shared GameOption record itself, so they stay fixed after the form is shown. For
' SCHEDULE and AUTO games it checks each team's coach file by loading it as XML and falls back to
' HOFBud.XCO if that fails; every other game type sets both coaches to "HUMAN". GameOptionCurrent
' is the record number for both reads, and TeamNum and GameOptionNum must refer to open files.
Imports System.Xml
Partial Public Class frmGameOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are set in order of the record's fields, and any code that matches no case leaves
    ''' that radio group as it already was.
    ''' </summary>
    Public Sub ShowOptions()
        'Displays settings in form
        Dim i As Short
        ' Xm only tests whether a coach file parses; its contents are never used.
        Dim Xm As New XmlDocument
        Try
            'Get Team Information from Team File
            FileGet(TeamNum, Team, GameOptionCurrent)
        Catch ex As Exception
            ' A failed team read does not stop the method, so the label below shows whatever Team
            ' already held.
            MsgBox("No team selected")
        End Try
        lblCurrentTeam.Text = Team.TeamName.Trim()
        ' If this read fails the method exits before any control is changed, so the form keeps its
        ' earlier values.
        Try
            'Read game options
            FileGet(CInt(GameOptionNum), GameOption, GameOptionCurrent)
        Catch ex As Exception
            MsgBox("Game Option file not present.")
            Exit Sub
        End Try
        Try
            ' The path is built with backslashes and then switched to the platform separator.
            ' Image.FromFile throws on a missing or unreadable file, which the catch handles.
            picField.Image = Image.FromFile((Application.StartupPath + "\Bitmaps\Gifs\" + GameOption.FieldImage.Trim()).Replace("\", IO.Path.DirectorySeparatorChar))
            picField.Tag = GameOption.FieldImage.Trim()
            tbLblFieldName.Text = GameOption.FieldImage.Trim()
        Catch ex As Exception
            ' A blank field name means no field was chosen, so the label gets no error text in
            ' that case.
            If GameOption.FieldImage.Trim() <> "" Then
                tbLblFieldName.Text = "Unable to load field file."
            End If
            picField.Image = Nothing
            picField.Tag = ""
        End Try
        'Set form controls
        numQOB1.Value = CDec(GameOption.StopClockOB(1))
        ' Setting a NumericUpDown value outside its Minimum to Maximum range throws, and these
        ' assignments are not inside a Try, so stored values must fit the controls' ranges.
        numQOB2.Value = CDec(GameOption.StopClockOB(2))
        numQOB3.Value = CDec(GameOption.StopClockOB(3))
        numQOB4.Value = CDec(GameOption.StopClockOB(4))
        numTimePerPlayAdjuster.Value = CDec(GameOption.TimePerPlayAdjuster)
        ' Kickoff, two-point and missed-FG codes run from 1 to 3. A 0 or any other value checks
        ' none of the buttons.
        Select Case GameOption.KickoffYL
            Case 1
                rdoKO30.Checked = True
            Case 2
                rdoKO35.Checked = True
            Case 3
                rdoKO40.Checked = True
        End Select
        Select Case GameOption.TwoPointConversion
            Case 1
                rdo2PtYes.Checked = True
            Case 2
                rdo2PtNo.Checked = True
            Case 3
                rdo2PtYesFrom2.Checked = True
        End Select
        Select Case GameOption.MissedFG
            Case 1
                rdoFGSpot.Checked = True
            Case 2
                rdoFGLOS.Checked = True
            Case 3
                rdoFG20.Checked = True
        End Select
        Select Case GameOption.GoalPost
            Case 1
                rdoGoalPostsBack.Checked = True
            Case 2
                rdoGoalPostsGoalLine.Checked = True
        End Select
        ' Defer uses 0 and 1, unlike the 1-based codes above.
        Select Case GameOption.Defer
            Case 0
                rdoDeferNot.Checked = True
            Case 1
                rdoDeferAllow.Checked = True
        End Select
        If TypeOfGame = "SCHEDULE" Or TypeOfGame = "AUTO" Then
            rdoVCoachHuman.Enabled = False
            ' This read replaces the current team loaded at the start with the visiting team's
            ' record; the current team label is already set by then.
            FileGet(TeamNum, Team, VisitTeam)
            'Visit file name
            VCoachFile = FilePath + "Coaches\" + Team.Coach.Trim()
            Try
                'Load Coach File
                Xm.Load(VCoachFile)
                rdoVCoachPre.Checked = True
            Catch ex As Exception
                'Load HOF Bud
                rdoVCoachBud.Checked = True
                ' Any load failure, including a missing or blank coach name, switches to the
                ' bundled default coach.
                VCoachFile = Application.StartupPath + "\HOFBud.XCO"
            End Try
            rdoHCoachHuman.Enabled = False
            FileGet(TeamNum, Team, HomeTeam)
            'Home file name
            HCoachFile = FilePath + "Coaches\" + Team.Coach.Trim()
            Try
                'Load Coach File
                Xm.Load(HCoachFile)
                rdoHCoachPre.Checked = True
            Catch ex As Exception
                'Load HOF Bud
                rdoHCoachBud.Checked = True
                HCoachFile = Application.StartupPath + "\HOFBud.XCO"
            End Try
        Else
            rdoVCoachHuman.Checked = True
            rdoHCoachHuman.Checked = True
            ' "HUMAN" is stored in place of a file path to mark a human-coached side.
            VCoachFile = "HUMAN"
            HCoachFile = "HUMAN"
        End If
        ' Only INTERNETNEW and INTERNETRESUME enable address entry; INTERNETJOIN leaves it
        ' disabled.
        If TypeOfGame = "INTERNETNEW" Or TypeOfGame = "INTERNETRESUME" Then
            cboIPAddress.Enabled = True
            txtIPAddress.Enabled = True
        Else
            cboIPAddress.Enabled = False
            txtIPAddress.Enabled = False
        End If
        If GameOption.OTOptions = 1 Then rdoOTOne.Checked = True
        If GameOption.OTOptions = 2 Then rdoOTNone.Checked = True
        If GameOption.OTOptions = 3 Then rdoOTContinuous.Checked = True
        If GameOption.OTOptions = 4 Then rdoOT2013.Checked = True
        If GameOption.OTOptions = 5 Then rdoOT2013Continuous.Checked = True
        If GameOption.PlayByPlaySystem = 0 Then rdoPBPMinimal.Checked = True
        If GameOption.PlayByPlaySystem = 1 Then rdoPBPNormal.Checked = True
        If GameOption.FatigueSystem = 0 Then rdoFatigueOn.Checked = True
        If GameOption.FatigueSystem = 1 Then rdoFatigueOff.Checked = True
        If GameOption.WeatherSystem = 0 Then rdoWeatherOn.Checked = True
        If GameOption.WeatherSystem = 1 Then rdoWeatherOff.Checked = True
        If GameOption.Month = 1 Then rdoMonthJan.Checked = True
        If GameOption.Month = 2 Then rdoMonthFeb.Checked = True
        If GameOption.Month = 3 Then rdoMonthMar.Checked = True
        If GameOption.Month = 4 Then rdoMonthApr.Checked = True
        If GameOption.Month = 5 Then rdoMonthMay.Checked = True
        If GameOption.Month = 6 Then rdoMonthJune.Checked = True
        If GameOption.Month = 7 Then rdoMonthJuly.Checked = True
        If GameOption.Month = 8 Then rdoMonthAug.Checked = True
        If GameOption.Month = 9 Then rdoMonthSep.Checked = True
        If GameOption.Month = 10 Then rdoMonthOct.Checked = True
        If GameOption.Month = 11 Then rdoMonthNov.Checked = True
        If GameOption.Month = 12 Then rdoMonthDec.Checked = True
        If GameOption.PlayClock = 0 Then rdoPlayClock25.Checked = True
        If GameOption.PlayClock = 1 Then rdoPlayClock30.Checked = True
        If GameOption.PlayClock = 2 Then rdoPlayClock35.Checked = True
        If GameOption.PlayClock = 3 Then rdoPlayClock40.Checked = True
        If GameOption.PlayClock = 4 Then rdoPlayClock45.Checked = True
        If GameOption.PlayClock = 5 Then rdoPlayClock50.Checked = True
        ' Val takes the leading number of the string field and gives 0 for blank or non-numeric
        ' text. Each check box is set only when its flag is exactly "Y" after trimming and is
        ' never cleared here.
        numOHolding.Value = CDec(Val(GameOption.OHolding))
        If GameOption.OHoldingLOD.Trim() = "Y" Then chkOHolding.Checked = True
        numOPassInterference.Value = CDec(Val(GameOption.OPassInterference))
        If GameOption.OPassInterferenceLOD.Trim() = "Y" Then chkOPassInterference.Checked = True
        numOPersonalFoul.Value = CDec(Val(GameOption.OPersonalFoul))
        If GameOption.OPersonalFoulLOD.Trim() = "Y" Then chkOPersonalFoul.Checked = True
        numODelay.Value = CDec(Val(GameOption.ODelay))
        If GameOption.ODelayLOD.Trim() = "Y" Then chkODelay.Checked = True
        numOFalseStart.Value = CDec(Val(GameOption.OFalseStart))
        If GameOption.OFalseStartLOD.Trim() = "Y" Then chkOFalseStart.Checked = True
        numOGrounding.Value = CDec(Val(GameOption.OGrounding))
        If GameOption.OGroundingLOD.Trim() = "Y" Then chkOGrounding.Checked = True
        numDHolding.Value = CDec(Val(GameOption.DHolding))
        If GameOption.DHolding1ST.Trim() = "Y" Then chkDHolding.Checked = True
        numDOffsides.Value = CDec(Val(GameOption.DOffsides))
        If GameOption.DOffsides1ST.Trim() = "Y" Then chkDOffsides.Checked = True
        numDFaceMaskMajor.Value = CDec(Val(GameOption.DFaceMaskMajor))
        If GameOption.DFaceMaskMajor1ST.Trim() = "Y" Then chkDFaceMaskMajor.Checked = True
        numDFaceMaskMinor.Value = CDec(Val(GameOption.DFaceMaskMinor))
        If GameOption.DFaceMaskMinor1ST.Trim() = "Y" Then chkDFaceMaskMinor.Checked = True
        numDPassInterference.Value = CDec(Val(GameOption.DPassInerference))
        If GameOption.DPassInterference1ST.Trim() = "Y" Then chkDPassInterference.Checked = True
        numDTooManyMen.Value = CDec(Val(GameOption.DTooManyMen))
        If GameOption.DTooManyMen1ST.Trim() = "Y" Then chkDTooManyMen.Checked = True
        numDPersonalFoul.Value = CDec(Val(GameOption.DPersonalFoul))
        If GameOption.DPersonalFoul1ST.Trim() = "Y" Then chkDPersonalFoul.Checked = True
        numDTooManyMen.Value = CDec(Val(GameOption.DTooManyMen))
        If GameOption.DTooManyMen1ST.Trim() = "Y" Then chkDTooManyMen.Checked = True
        numTimeQuarter.Value = CDec(GameOption.TimeQuarter)
        'check for 0 or greater than 15 setting for OT time because overtime time value was absent in 6.1.19 and earlier releases.
        If GameOption.TimeQuarterOT = 0 Or GameOption.TimeQuarterOT > 15 Then
            ' Val of a blank season is 0, which falls in the first case. Examples: season "2020"
            ' gives 10 minutes, "1990" gives 15, "1970" gives 0. A stored 0 is checked again on
            ' every call, and for pre-1974 seasons it stays 0.
            Select Case Val(League.Season)
                Case Is < 1974
                    GameOption.TimeQuarterOT = 0
                Case Is >= 2017
                    GameOption.TimeQuarterOT = 10
                Case Else
                    GameOption.TimeQuarterOT = 15
            End Select
        End If
        numTimeQuarterOT.Value = CDec(GameOption.TimeQuarterOT)
        ' Each touchback spot must be 1 to 50, or it becomes 20. For example, 0 or 75 is stored
        ' back as 20.
        If GameOption.TouchbackKickoff < 1 Or GameOption.TouchbackKickoff > 50 Then
            GameOption.TouchbackKickoff = 20
        End If
        If GameOption.TouchbackPunt < 1 Or GameOption.TouchbackPunt > 50 Then
            GameOption.TouchbackPunt = 20
        End If
        If GameOption.TouchbackOther < 1 Or GameOption.TouchbackOther > 50 Then
            GameOption.TouchbackOther = 20
        End If
        numTBKickoff.Value = CDec(GameOption.TouchbackKickoff)
        numTBPunt.Value = CDec(GameOption.TouchbackPunt)
        numTBOther.Value = CDec(GameOption.TouchbackOther)
        ' Anything other than "N", a blank included, counts as yes. The stop-clock flag below is
        ' the opposite: only "Y" counts as yes.
        If GameOption.TwoMinuteWarning.Trim() = "N" Then
            rdo2MinNo.Checked = True
        Else
            rdo2MinYes.Checked = True
        End If
        If GameOption.StopClock1st.Trim() = "Y" Then
            rdoStop1stYes.Checked = True
        Else
            rdoStop1stNo.Checked = True
        End If
        ' A blank or zero kick out-of-bounds spot becomes "30" before it is shown.
        If Val(GameOption.KickOB) = 0 Then GameOption.KickOB = "30"
        numKOB.Value = CDec(Val(GameOption.KickOB))

        ' Unlike the penalty boxes above, this box is cleared when the flag is not "Y".
        If GameOption.KickOBRekick.Trim() = "Y" Then
            chkKOB.Checked = True
        Else
            chkKOB.Checked = False
        End If


        ' Zero means unset, so the delay becomes 1000 and the font size becomes 8.
        If GameOption.PBPDelay = 0 Then GameOption.PBPDelay = 1000
        If GameOption.PBPFontSize = 0 Then GameOption.PBPFontSize = 8
        numPBPDelay.Value = CDec(GameOption.PBPDelay)
        numPBPFontSize.Value = CDec(GameOption.PBPFontSize)
        If GameOption.PlayerIconSize = 2 Then rdoPlayerSizeLg.Checked = True
        If GameOption.PlayerIconSize = 1 Then rdoPlayerSizeMd.Checked = True
        If GameOption.PlayerIconSize = 0 Then rdoPlayerSizeSm.Checked = True
        ' FGIndex is kept between -100 and 0. For example, 5 or -150 is reset to 0. RunIndex is
        ' not checked, so it must already fit the track bar's range.
        If GameOption.FGIndex > 0 Or GameOption.FGIndex < -100 Then GameOption.FGIndex = 0
        trkFGIndex.Value = CInt(GameOption.FGIndex)
        lblFGIndex.Text = CInt(GameOption.FGIndex)
        trkRunIndex.Value = CInt(GameOption.RunIndex)
        lblRunIndex.Text = CInt(GameOption.RunIndex)
        ' Record numbers start at 1 and list indexes at 0, so GameOptionCurrent 3 checks the third
        ' item and clears all others. A number past the list's end leaves every item cleared.
        For i = 0 To lstTeams.Items.Count - 1
            lstTeams.SetItemChecked(i, False)
            If i + 1 = GameOptionCurrent Then
                lstTeams.SetItemChecked(i, True)
            End If
        Next
        ' Responsibility codes are 0 for both, 1 for offence and 2 for defence.
        If GameOption.VCoachResponsibility = 1 Then rdoVCoachOff.Checked = True
        If GameOption.VCoachResponsibility = 2 Then rdoVCoachDef.Checked = True
        If GameOption.VCoachResponsibility = 0 Then rdoVCoachBoth.Checked = True
        If GameOption.HCoachResponsibility = 1 Then rdoHCoachOff.Checked = True
        If GameOption.HCoachResponsibility = 2 Then rdoHCoachDef.Checked = True
        If GameOption.HCoachResponsibility = 0 Then rdoHCoachBoth.Checked = True
        ' For network and computer-run games both coaches are forced to both sides, overriding the
        ' stored codes applied just above.
        If TypeOfGame = "INTERNETNEW" Or TypeOfGame = "INTERNETRESUME" Or TypeOfGame = "AUTO" Or TypeOfGame = "SCHEDULE" Or TypeOfGame = "INTERNETJOIN" Then
            rdoVCoachBoth.Checked = True
            rdoHCoachBoth.Checked = True
        End If
        ' An out-of-range reducer is shown as 0 but, unlike the fields above, is not written back
        ' to GameOption.
        If GameOption.InjuryReducer >= 0 And GameOption.InjuryReducer <= 100 Then
            numInjuryReducer.Value = CDec(GameOption.InjuryReducer)
        Else
            numInjuryReducer.Value = CDec(0)
        End If
    End Sub
End Class
