' Edits a file of play-by-play records one record at a time, using the record number as the
' position for FilePut and FileGet. SavePBP copies the form's controls into the shared PlaByPla
' buffer and writes it at PlayByPlayCurrentRecord. ShowPBP reads that record back into the same
' buffer and fills the controls from it. Each navigation handler calls SavePBP, moves
' PlayByPlayCurrentRecord within 1..PlayByPlayLastRecord, then calls ShowPBP, so edits are written
' before the buffer is reused. Each radio-button group stands for one small integer code in the
' record.
Imports System.ComponentModel
Partial Public Class frmPlayByPlay
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Closes the form directly; this handler does not call SavePBP, so edits made since the last
    ''' navigation are not written by it.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Turns the controls into codes in PlaByPla and writes the record at the current position.
    ''' Within each group, the checked button's position counts from 0. For example, rdoRun4 stores
    ''' RunPlayResult 3. If no button in a group is checked, that field keeps whatever value the
    ''' buffer already held.
    ''' </summary>
    Public Sub SavePBP()
        ' Val reads the leading number in the label text and gives 0 when there is none.
        PlaByPla.ResultNumber = Val(Label5.Text)
        If rdoSpeedRun.Checked = True Then PlaByPla.TypeOfPlay = 0
        If rdoPowerRun.Checked = True Then PlaByPla.TypeOfPlay = 1
        If rdoDraw.Checked = True Then PlaByPla.TypeOfPlay = 2
        If rdoScreenPass.Checked = True Then PlaByPla.TypeOfPlay = 3
        If rdoShortPass.Checked = True Then PlaByPla.TypeOfPlay = 4
        If rdoMediumPass.Checked = True Then PlaByPla.TypeOfPlay = 5
        If rdoLongPass.Checked = True Then PlaByPla.TypeOfPlay = 6
        If rdoPTReturn.Checked = True Then PlaByPla.TypeOfPlay = 7
        If rdoKOReturn.Checked = True Then PlaByPla.TypeOfPlay = 8
        If rdoAnyRun.Checked = True Then PlaByPla.TypeOfPlay = 9
        If rdoAnyPass.Checked = True Then PlaByPla.TypeOfPlay = 10
        If rdoField1.Checked = True Then PlaByPla.FieldPosition = 0
        If rdoField2.Checked = True Then PlaByPla.FieldPosition = 1
        If rdoField3.Checked = True Then PlaByPla.FieldPosition = 2
        If rdoField4.Checked = True Then PlaByPla.FieldPosition = 3
        If rdoField5.Checked = True Then PlaByPla.FieldPosition = 4
        If rdoField6.Checked = True Then PlaByPla.FieldPosition = 5
        If rdoRun1.Checked = True Then PlaByPla.RunPlayResult = 0
        If rdoRun2.Checked = True Then PlaByPla.RunPlayResult = 1
        If rdoRun3.Checked = True Then PlaByPla.RunPlayResult = 2
        If rdoRun4.Checked = True Then PlaByPla.RunPlayResult = 3
        If rdoRun5.Checked = True Then PlaByPla.RunPlayResult = 4
        If rdoRun6.Checked = True Then PlaByPla.RunPlayResult = 5
        If rdoRun7.Checked = True Then PlaByPla.RunPlayResult = 6
        If rdoRun8.Checked = True Then PlaByPla.RunPlayResult = 7
        If rdoRun9.Checked = True Then PlaByPla.RunPlayResult = 8
        If rdoRun10.Checked = True Then PlaByPla.RunPlayResult = 9
        If rdoPass1.Checked = True Then PlaByPla.PassPlayResult = 0
        If rdoPass2.Checked = True Then PlaByPla.PassPlayResult = 1
        If rdoPass3.Checked = True Then PlaByPla.PassPlayResult = 2
        If rdoPass4.Checked = True Then PlaByPla.PassPlayResult = 3
        If rdoPass5.Checked = True Then PlaByPla.PassPlayResult = 4
        If rdoPass6.Checked = True Then PlaByPla.PassPlayResult = 5
        If rdoPass7.Checked = True Then PlaByPla.PassPlayResult = 6
        If rdoPass8.Checked = True Then PlaByPla.PassPlayResult = 7
        If rdoPass9.Checked = True Then PlaByPla.PassPlayResult = 8
        If rdoPass10.Checked = True Then PlaByPla.PassPlayResult = 9
        If rdoPass11.Checked = True Then PlaByPla.PassPlayResult = 10
        If rdoReturn0.Checked = True Then PlaByPla.ReturnPlayResult = 0
        If rdoReturn1.Checked = True Then PlaByPla.ReturnPlayResult = 1
        If rdoReturn2.Checked = True Then PlaByPla.ReturnPlayResult = 2
        If rdoReturn3.Checked = True Then PlaByPla.ReturnPlayResult = 3
        If rdoReturn4.Checked = True Then PlaByPla.ReturnPlayResult = 4
        If rdoReturn5.Checked = True Then PlaByPla.ReturnPlayResult = 5
        If rdoReturn6.Checked = True Then PlaByPla.ReturnPlayResult = 6
        If rdoSpeed1.Checked = True Then PlaByPla.SpeedSetting = 0
        If rdoSpeed2.Checked = True Then PlaByPla.SpeedSetting = 1
        If rdoSpeed3.Checked = True Then PlaByPla.SpeedSetting = 2
        If rdoScore1.Checked = True Then PlaByPla.ScoreSit = 0
        If rdoScore2.Checked = True Then PlaByPla.ScoreSit = 1
        If rdoScore3.Checked = True Then PlaByPla.ScoreSit = 2
        If rdoScore4.Checked = True Then PlaByPla.ScoreSit = 3
        If rdoScore5.Checked = True Then PlaByPla.ScoreSit = 4
        PlaByPla.PlayByPlayText = txtPBP.Text
        PlaByPla.Weird = txtWeird.Text
        PlaByPla.Identifier = txtIdentifier.Text
        PlaByPla.Contributor = txtContributor.Text
        PlaByPla.Style = txtStyle.Text
        ' Converts the check box state to a number for the record field.
        PlaByPla.OutOfBounds = Val(chkOutOfBounds.Checked)
        ' Overwrites the record at PlayByPlayCurrentRecord, so that variable must already point at
        ' the record being shown.
        FilePut(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)
    End Sub
    ''' <summary>
    ''' The reverse of SavePBP: reads the current record and checks the matching button in each
    ''' group. A code outside a group's range matches no button, so that group keeps its previous
    ''' selection.
    ''' </summary>
    Public Sub ShowPBP()
        FileGet(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)
        Label5.Text = PlaByPla.ResultNumber.ToString
        lblRecord.Text = CStr(PlayByPlayCurrentRecord)
        ' The scroll bar throws if this value is outside its Minimum..Maximum range, so Maximum
        ' must already cover PlayByPlayCurrentRecord.
        HScrollBar1.Value = PlayByPlayCurrentRecord
        If PlaByPla.TypeOfPlay = 0 Then rdoSpeedRun.Checked = True
        If PlaByPla.TypeOfPlay = 1 Then rdoPowerRun.Checked = True
        If PlaByPla.TypeOfPlay = 2 Then rdoDraw.Checked = True
        If PlaByPla.TypeOfPlay = 3 Then rdoScreenPass.Checked = True
        If PlaByPla.TypeOfPlay = 4 Then rdoShortPass.Checked = True
        If PlaByPla.TypeOfPlay = 5 Then rdoMediumPass.Checked = True
        If PlaByPla.TypeOfPlay = 6 Then rdoLongPass.Checked = True
        If PlaByPla.TypeOfPlay = 7 Then rdoPTReturn.Checked = True
        If PlaByPla.TypeOfPlay = 8 Then rdoKOReturn.Checked = True
        If PlaByPla.TypeOfPlay = 9 Then rdoAnyRun.Checked = True
        If PlaByPla.TypeOfPlay = 10 Then rdoAnyPass.Checked = True
        If PlaByPla.FieldPosition = 0 Then rdoField1.Checked = True
        If PlaByPla.FieldPosition = 1 Then rdoField2.Checked = True
        If PlaByPla.FieldPosition = 2 Then rdoField3.Checked = True
        If PlaByPla.FieldPosition = 3 Then rdoField4.Checked = True
        If PlaByPla.FieldPosition = 4 Then rdoField5.Checked = True
        If PlaByPla.FieldPosition = 5 Then rdoField6.Checked = True
        If PlaByPla.RunPlayResult = 0 Then rdoRun1.Checked = True
        If PlaByPla.RunPlayResult = 1 Then rdoRun2.Checked = True
        If PlaByPla.RunPlayResult = 2 Then rdoRun3.Checked = True
        If PlaByPla.RunPlayResult = 3 Then rdoRun4.Checked = True
        If PlaByPla.RunPlayResult = 4 Then rdoRun5.Checked = True
        If PlaByPla.RunPlayResult = 5 Then rdoRun6.Checked = True
        If PlaByPla.RunPlayResult = 6 Then rdoRun7.Checked = True
        If PlaByPla.RunPlayResult = 7 Then rdoRun8.Checked = True
        If PlaByPla.RunPlayResult = 8 Then rdoRun9.Checked = True
        If PlaByPla.RunPlayResult = 9 Then rdoRun10.Checked = True
        If PlaByPla.PassPlayResult = 0 Then rdoPass1.Checked = True
        If PlaByPla.PassPlayResult = 1 Then rdoPass2.Checked = True
        If PlaByPla.PassPlayResult = 2 Then rdoPass3.Checked = True
        If PlaByPla.PassPlayResult = 3 Then rdoPass4.Checked = True
        If PlaByPla.PassPlayResult = 4 Then rdoPass5.Checked = True
        If PlaByPla.PassPlayResult = 5 Then rdoPass6.Checked = True
        If PlaByPla.PassPlayResult = 6 Then rdoPass7.Checked = True
        If PlaByPla.PassPlayResult = 7 Then rdoPass8.Checked = True
        If PlaByPla.PassPlayResult = 8 Then rdoPass9.Checked = True
        If PlaByPla.PassPlayResult = 9 Then rdoPass10.Checked = True
        If PlaByPla.PassPlayResult = 10 Then rdoPass11.Checked = True
        If PlaByPla.ReturnPlayResult = 0 Then rdoReturn0.Checked = True
        If PlaByPla.ReturnPlayResult = 1 Then rdoReturn1.Checked = True
        If PlaByPla.ReturnPlayResult = 2 Then rdoReturn2.Checked = True
        If PlaByPla.ReturnPlayResult = 3 Then rdoReturn3.Checked = True
        If PlaByPla.ReturnPlayResult = 4 Then rdoReturn4.Checked = True
        If PlaByPla.ReturnPlayResult = 5 Then rdoReturn5.Checked = True
        If PlaByPla.ReturnPlayResult = 6 Then rdoReturn6.Checked = True
        If PlaByPla.SpeedSetting = 0 Then rdoSpeed1.Checked = True
        If PlaByPla.SpeedSetting = 1 Then rdoSpeed2.Checked = True
        If PlaByPla.SpeedSetting = 2 Then rdoSpeed3.Checked = True
        If PlaByPla.ScoreSit = 0 Then rdoScore1.Checked = True
        If PlaByPla.ScoreSit = 1 Then rdoScore2.Checked = True
        If PlaByPla.ScoreSit = 2 Then rdoScore3.Checked = True
        If PlaByPla.ScoreSit = 3 Then rdoScore4.Checked = True
        If PlaByPla.ScoreSit = 4 Then rdoScore5.Checked = True
        txtPBP.Text = PlaByPla.PlayByPlayText
        txtWeird.Text = PlaByPla.Weird
        txtIdentifier.Text = PlaByPla.Identifier
        txtContributor.Text = PlaByPla.Contributor
        txtStyle.Text = PlaByPla.Style
        txtPBP.Text = ""
        ' The text box ends up with the trimmed play-by-play text, which replaces the untrimmed
        ' value set a few lines above.
        txtPBP.Text = PlaByPla.PlayByPlayText.Trim
        chkOutOfBounds.Checked = PlaByPla.OutOfBounds
    End Sub
    ''' <summary>
    ''' Appends a new blank record after the last one and gives it a generated identifier. SavePBP
    ''' runs before the contributor check, so the record on screen is written even when the new
    ''' record is refused.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        SavePBP()
        ' Stops before the file grows when no initials are entered, because the identifier is
        ' built from them.
        If txtContributor.Text.Trim = "" Then
            MsgBox("Please enter your initials in the Contributor text box.")
            Exit Sub
        End If
        ' 1S is a Short literal, keeping the counter in the Short type used for record numbers.
        PlayByPlayLastRecord = PlayByPlayLastRecord + 1S
        PlayByPlayCurrentRecord = PlayByPlayLastRecord
        ' Raised before ShowPBP sets HScrollBar1.Value to the new last record, which would
        ' otherwise be out of range.
        HScrollBar1.Maximum = PlayByPlayLastRecord
        PlaByPla.ResultNumber = 1
        PlaByPla.TypeOfPlay = 0
        PlaByPla.FieldPosition = 0
        PlaByPla.RunPlayResult = 0
        PlaByPla.PassPlayResult = 0
        PlaByPla.ReturnPlayResult = 0
        PlaByPla.SpeedSetting = 0
        PlaByPla.ScoreSit = 0
        PlaByPla.PlayByPlayText = ""
        txtPBP.Text = ""
        PlaByPla.Weird = ""
        ' Joins the contributor's initials with the month, day, last two digits of the year, hour,
        ' minute and second, none of them zero-padded. With two-letter initials, single-digit
        ' month, day, hour, minute and second, and a two-digit year, the result is 9 characters
        ' long.
        txtIdentifier.Text = txtContributor.Text.Trim + System.DateTime.Now.Month.ToString.Trim + System.DateTime.Now.Day.ToString.Trim + Mid((System.DateTime.Now.Year.ToString.Trim), 3, 2) + System.DateTime.Now.Hour.ToString.Trim + System.DateTime.Now.Minute.ToString.Trim + System.DateTime.Now.Second.ToString.Trim
        ' Pads with random digits from 0 to 9 until the identifier reaches 14 characters. In the
        ' 9-character case, five digits are added. A string already 14 characters or longer is
        ' left as it is.
        While Len(txtIdentifier.Text) < 14
            txtIdentifier.Text = txtIdentifier.Text & Int(Rnd(1) * 10).ToString
        End While
        PlaByPla.Identifier = txtIdentifier.Text
        PlaByPla.Contributor = txtContributor.Text
        PlaByPla.Style = ""
        PlaByPla.OutOfBounds = 0
        ' Writes the reset buffer as the new record. ShowPBP then reads it back so every control
        ' reflects the blank record.
        FilePut(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)
        ShowPBP()
        lblRecord.Text = PlayByPlayCurrentRecord.ToString
        HScrollBar1.Maximum = PlayByPlayLastRecord
        HScrollBar1.Value = PlayByPlayCurrentRecord
    End Sub

    ''' <summary>
    ''' Moves one record forward. If that passes the last record, it shows a message and stays on
    ''' the last record.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        SavePBP()
        PlayByPlayCurrentRecord = PlayByPlayCurrentRecord + 1S
        If PlayByPlayCurrentRecord > PlayByPlayLastRecord Then
            MsgBox("End of File Encountered")
            PlayByPlayCurrentRecord = PlayByPlayLastRecord
        End If
        ShowPBP()
        lblRecord.Text = PlayByPlayCurrentRecord.ToString
        HScrollBar1.Value = PlayByPlayCurrentRecord
    End Sub

    ''' <summary>
    ''' Moves one record back. If that goes below record 1, it shows a message and stays on record
    ''' 1.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        SavePBP()
        PlayByPlayCurrentRecord = PlayByPlayCurrentRecord - 1S
        If PlayByPlayCurrentRecord < 1 Then
            MsgBox("Beginning of File Encountered")
            PlayByPlayCurrentRecord = 1
        End If
        ShowPBP()
        lblRecord.Text = PlayByPlayCurrentRecord.ToString
        HScrollBar1.Value = PlayByPlayCurrentRecord
    End Sub

    ''' <summary>
    ''' Jumps to record 1 after saving the current one.
    ''' </summary>
    Private Sub btnFileBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileBegin.Click
        SavePBP()
        PlayByPlayCurrentRecord = 1
        If PlayByPlayCurrentRecord < 1 Then
            MsgBox("Beginning of File Encountered")
            PlayByPlayCurrentRecord = 1
        End If
        ShowPBP()
        lblRecord.Text = PlayByPlayCurrentRecord.ToString
        HScrollBar1.Value = PlayByPlayCurrentRecord
    End Sub

    ''' <summary>
    ''' Jumps to the last record after saving the current one.
    ''' </summary>
    Private Sub btnFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileEnd.Click
        SavePBP()
        PlayByPlayCurrentRecord = PlayByPlayLastRecord
        If PlayByPlayCurrentRecord > PlayByPlayLastRecord Then
            MsgBox("End of File Encountered")
            PlayByPlayCurrentRecord = 1
        End If
        ShowPBP()
        lblRecord.Text = PlayByPlayCurrentRecord.ToString
        HScrollBar1.Value = PlayByPlayCurrentRecord
    End Sub

    ''' <summary>
    ''' Finds the next record whose play-by-play text contains the trimmed search text. The
    ''' comparison is case-sensitive because it uses CompareMethod.Binary. The scan starts after the
    ''' current record and wraps around.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim Searchslug As String
        SavePBP()
        Dim Striped As String = Trim(txtSearch.Text)
        Dim loopIndex, LoopCount, X As Integer
        ' The first pass covers the records after the current one. For example, with current
        ' record 5 and last record 8, pass one scans 6..8 and pass two scans 1..8.
        Dim StartRecord As Short = PlayByPlayCurrentRecord + 1S
        Do
            LoopCount = LoopCount + 1
            ' The second pass restarts at record 1 so the records before the current one are also
            ' searched.
            If LoopCount = 2 Then StartRecord = 1
            For loopIndex = StartRecord To PlayByPlayLastRecord
                ' Each read overwrites the shared PlaByPla buffer. That is why ShowPBP must reload
                ' a record afterwards, whether or not a match was found.
                FileGet(PlayByPlayNum, PlaByPla, loopIndex)
                Do
                    ' InStr returns the 1-based position of the match, or 0 when there is none. An
                    ' empty search string counts as a match at position 1, so the first record
                    ' scanned is selected.
                    Searchslug = InStr(1, PlaByPla.PlayByPlayText, Striped, CompareMethod.Binary)
                    If Searchslug <> 0 Then
                        X = loopIndex
                        ' Leaves both the inner loop and the For loop at the first hit. X then
                        ' holds the record number, which is never 0 because records start at 1.
                        GoTo xhere
                    End If
                Loop Until Searchslug = 0
            Next loopIndex
' X stays 0 when nothing matched. The loop ends after a hit or after the second pass.
xhere:
        Loop Until X <> 0 Or LoopCount >= 2
        If X <> 0 Then
            PlayByPlayCurrentRecord = X
            ShowPBP()
        Else
            ' Reloads the unchanged current record so the buffer and controls no longer hold the
            ' last record scanned.
            ShowPBP()
            MsgBox("String not found")
        End If
    End Sub

    ''' <summary>
    ''' Saves the current record, then shows the record matching the scroll position, clamped to
    ''' 1..PlayByPlayLastRecord.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        SavePBP()
        PlayByPlayCurrentRecord = HScrollBar1.Value
        If PlayByPlayCurrentRecord > PlayByPlayLastRecord Then PlayByPlayCurrentRecord = PlayByPlayLastRecord
        If PlayByPlayCurrentRecord < 1 Then PlayByPlayCurrentRecord = 1
        ShowPBP()
        lblRecord.Text = PlayByPlayCurrentRecord.ToString
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Opens the help file path set in the Load handler.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    ''' <summary>
    ''' Starts on record 1 and points the help provider at a help file in the application's startup
    ''' folder.
    ''' </summary>
    Private Sub frmPlayByPlay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PlayByPlayCurrentRecord = 1
        HelpProvider1.HelpNamespace = Application.StartupPath & "\" & "help_org.chm"
        ' Set before ShowPBP assigns HScrollBar1.Value, which must lie within the scroll bar's
        ' range.
        HScrollBar1.Maximum = PlayByPlayLastRecord
        ShowPBP()
    End Sub


    ''' <summary>
    ''' Copies the current selection of the play-by-play text box to the clipboard.
    ''' </summary>
    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        txtPBP.Copy()
    End Sub

    ''' <summary>
    ''' Runs only when a text box has focus. Whichever text box is active, the clipboard text
    ''' replaces the selection in the play-by-play box.
    ''' </summary>
    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        If TypeOf Me.ActiveControl Is TextBox Then
            txtPBP.SelectedText = Clipboard.GetDataObject.GetData(DataFormats.Text)
        End If
    End Sub
    ''' <summary>
    ''' Calls PlayByPlayReader directly; this handler does not call SavePBP beforehand.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        PlayByPlayReader()
    End Sub
End Class
