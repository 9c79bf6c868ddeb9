Public Class frmCoachOldDef1

    Inherits System.Windows.Forms.Form

    Private DFormation As Short

    Private Sub frmCoachOldDef1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The item index is the stored DefaultDefense code (0 = 3-4 through 4 = Dime), so don't
        ' reorder or insert items.
        cboDefaultDef.Items.Add("3-4")
        cboDefaultDef.Items.Add("4-3")
        cboDefaultDef.Items.Add("5-2")
        cboDefaultDef.Items.Add("Nickel")
        cboDefaultDef.Items.Add("Dime")
        cboDefaultDef.SelectedIndex = 1

        FileGet(CoachNum, Coach, CoachCurrentRecord)

        DFormation = Coach.DefaultDefense
        ShowCoach()
    End Sub
    Private Sub mnuOffense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOffense.Click
        ' Save before closing, or the edits are lost.
        Me.SaveCoach()
        Me.Close()
    End Sub

    Public Sub ShowCoach()
        FileGet(CoachNum, Coach, CoachCurrentRecord)
        FileGet(TeamNum, Team, TeamCurrentRecord)

        ' The team colours are stored as Win32 colour values, so they are converted rather than
        ' read as ARGB.
        lblCoachName.BackColor = ColorTranslator.FromWin32(Team.NewKolor)
        lblCoachName.ForeColor = ColorTranslator.FromWin32(Team.NewKolor2)
        lblCoachName.Text = Coach.CoachName

        ' Each record value must fit its box's range (0-100 here, 0-20 for style, 0-10 for
        ' Key/2-Tm), or setting Value throws.
        numPassDefClose.Value = Coach.PreventDefenseClose   'Pass Defense Coverage: Numeric Values, Close, Ahead, and Behind
        numPassDefAhead.Value = Coach.PreventDefenseAhead
        numPassDefBehind.Value = Coach.PreventDefenseBehind

        numShortDefClose.Value = Coach.ShortYdgDefClose    'Short Defense Coverage: Numeric Values, Close, Ahead, and Behind
        numShortDefAhead.Value = Coach.ShortYdgDefAhead
        numShortDefBehind.Value = Coach.ShortYdgDefBehind

        ' An unmatched code leaves every button unchecked, and SaveCoach then keeps the field as
        ' it was read.
        Select Case Coach.UsePreventDefense     'When do you use the prevent?
            Case 0  'Frequently
                rdoPreventFrequently.Checked = True
            Case 1  'End Of Half
                rdoPreventEndOfHalf.Checked = True
            Case 2  'Rarely
                rdoPreventRarely.Checked = True
        End Select

        numDefenseStyle.Value = Coach.DefStyle  'How does your side of the ball attack?

        numKey2Tm.Value = Coach.UseKey2Team     'Let's give it to the key player?

        Select Case Coach.DefSubstitute         'How frequently will you substitute in defense
            Case 0
                rdoSubstituteFrequently.Checked = True
            Case 1
                rdoSubstituteAsNeeded.Checked = True
        End Select


        Select Case Coach.PrimaryCover
            Case 0
                rdoCovZone.Checked = True
            Case 1
                rdoCovMan.Checked = True
            Case 2
                rdoCovCombo.Checked = True
            Case 3
                rdoCovPrevent.Checked = True
        End Select

        ' DFormation must be 0 to 4, matching the item order added on load. Any other value
        ' throws, and ShowCoach uses DFormation rather than the freshly read DefaultDefense.
        cboDefaultDef.SelectedIndex = DFormation 'How will you set up defensively

        ' Indices 0-3 follow the same order as the PrimaryCover codes.
        numCovZone.Value = Coach.CoveragePct(0) 'What type of coverage will you use?
        numCovMan.Value = Coach.CoveragePct(1)
        numCovCombo.Value = Coach.CoveragePct(2)
        numCovPrevent.Value = Coach.CoveragePct(3)

    End Sub
    Public Sub SaveCoach()
        Coach.CoachName = lblCoachName.Text

        Coach.PreventDefenseClose = numPassDefClose.Value
        Coach.PreventDefenseAhead = numPassDefAhead.Value
        Coach.PreventDefenseBehind = numPassDefBehind.Value

        Coach.ShortYdgDefClose = numShortDefClose.Value
        Coach.ShortYdgDefAhead = numShortDefAhead.Value
        Coach.ShortYdgDefBehind = numShortDefBehind.Value

        If rdoPreventFrequently.Checked = True Then Coach.UsePreventDefense = 0 'Frequently
        If rdoPreventEndOfHalf.Checked = True Then Coach.UsePreventDefense = 1 'End Of Half
        If rdoPreventRarely.Checked = True Then Coach.UsePreventDefense = 2 'Rarely

        Coach.DefStyle = numDefenseStyle.Value  'How does your side of the ball attack?

        Coach.UseKey2Team = numKey2Tm.Value     'Let's give it to the key player?

        If rdoSubstituteFrequently.Checked = True Then Coach.DefSubstitute = 0
        If rdoSubstituteAsNeeded.Checked = True Then Coach.DefSubstitute = 1

        If rdoCovZone.Checked = True Then Coach.PrimaryCover = 0
        If rdoCovMan.Checked = True Then Coach.PrimaryCover = 1
        If rdoCovCombo.Checked = True Then Coach.PrimaryCover = 2
        If rdoCovPrevent.Checked = True Then Coach.PrimaryCover = 3

        DFormation = cboDefaultDef.SelectedIndex
        Coach.DefaultDefense = DFormation

        Coach.CoveragePct(0) = numCovZone.Value 'What type of coverage will you use?
        Coach.CoveragePct(1) = numCovMan.Value
        Coach.CoveragePct(2) = numCovCombo.Value
        Coach.CoveragePct(3) = numCovPrevent.Value

        ' Coach is not reread here, so fields this screen doesn't edit are written back as
        ' ShowCoach last read them.
        FilePut(CoachNum, Coach, CoachCurrentRecord)
    End Sub


End Class
