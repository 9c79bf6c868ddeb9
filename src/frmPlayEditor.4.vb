' Edits the play records of a random-access file through state shared in PlayBritero: the Pla
' record buffer, the file number PlayNum, and the PlayCurrentRecord and PlayLastRecord positions.
' Each of the four navigation handlers follows the same order. It calls SavePlay to write the form
' into the current record, moves PlayCurrentRecord, then calls ShowPlay to display the play at the
' new position. Loading the form resets the position to record 1 before the first ShowPlay. The
' file must already be open under PlayNum, and PlayLastRecord must already be set, before any of
' this runs.
Partial Public Class frmPlayEditor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the form into the shared PlayBritero.Pla record and writes it to the current record of
    ''' the play file. When Allow Editing is unchecked it returns at once, so neither Pla nor the
    ''' file changes, and the navigation buttons only move between plays.
    ''' </summary>
    Public Sub SavePlay()
        ' The check is made at the moment of each call. If the box is unchecked before a
        ' navigation button is pressed, anything typed into the fields for the current play is not
        ' written to the file.
        If chkAllowEditing.Checked = False Then Exit Sub
        ' Every text value in this block is trimmed before it is stored, so leading and trailing
        ' spaces typed by the user never reach the file. No value is parsed or validated here,
        ' including the rating fields.
        PlayBritero.Pla.PlayType = txtPlayType.Text.Trim
        PlayBritero.Pla.Description = txtDescription.Text.Trim
        PlayBritero.Pla.Line1 = txtLine1.Text.Trim
        ' The illustration path is read from a label rather than a text box, so it stores whatever
        ' path the label currently shows.
        PlayBritero.Pla.Illustration = lblIllustrationPath.Text.Trim
        ' Each of the offensive player, defensive player, offensive rating, defensive rating and
        ' ball carrier groups has twenty slots. Text box number n feeds field number n of the same
        ' group, so a renamed or missing box breaks that one slot only.
        PlayBritero.Pla.OffPlayer1 = txtOffPlayer1.Text.Trim
        PlayBritero.Pla.OffPlayer2 = txtOffPlayer2.Text.Trim
        PlayBritero.Pla.OffPlayer3 = txtOffPlayer3.Text.Trim
        PlayBritero.Pla.OffPlayer4 = txtOffPlayer4.Text.Trim
        PlayBritero.Pla.OffPlayer5 = txtOffPlayer5.Text.Trim
        PlayBritero.Pla.OffPlayer6 = txtOffPlayer6.Text.Trim
        PlayBritero.Pla.OffPlayer7 = txtOffPlayer7.Text.Trim
        PlayBritero.Pla.OffPlayer8 = txtOffPlayer8.Text.Trim
        PlayBritero.Pla.OffPlayer9 = txtOffPlayer9.Text.Trim
        PlayBritero.Pla.OffPlayer10 = txtOffPlayer10.Text.Trim
        PlayBritero.Pla.OffPlayer11 = txtOffPlayer11.Text.Trim
        PlayBritero.Pla.OffPlayer12 = txtOffPlayer12.Text.Trim
        PlayBritero.Pla.OffPlayer13 = txtOffPlayer13.Text.Trim
        PlayBritero.Pla.OffPlayer14 = txtOffPlayer14.Text.Trim
        PlayBritero.Pla.OffPlayer15 = txtOffPlayer15.Text.Trim
        PlayBritero.Pla.OffPlayer16 = txtOffPlayer16.Text.Trim
        PlayBritero.Pla.OffPlayer17 = txtOffPlayer17.Text.Trim
        PlayBritero.Pla.OffPlayer18 = txtOffPlayer18.Text.Trim
        PlayBritero.Pla.OffPlayer19 = txtOffPlayer19.Text.Trim
        PlayBritero.Pla.OffPlayer20 = txtOffPlayer20.Text.Trim
        PlayBritero.Pla.DefPlayer1 = txtDefPlayer1.Text.Trim
        PlayBritero.Pla.DefPlayer2 = txtDefPlayer2.Text.Trim
        PlayBritero.Pla.DefPlayer3 = txtDefPlayer3.Text.Trim
        PlayBritero.Pla.DefPlayer4 = txtDefPlayer4.Text.Trim
        PlayBritero.Pla.DefPlayer5 = txtDefPlayer5.Text.Trim
        PlayBritero.Pla.DefPlayer6 = txtDefPlayer6.Text.Trim
        PlayBritero.Pla.DefPlayer7 = txtDefPlayer7.Text.Trim
        PlayBritero.Pla.DefPlayer8 = txtDefPlayer8.Text.Trim
        PlayBritero.Pla.DefPlayer9 = txtDefPlayer9.Text.Trim
        PlayBritero.Pla.DefPlayer10 = txtDefPlayer10.Text.Trim
        PlayBritero.Pla.DefPlayer11 = txtDefPlayer11.Text.Trim
        PlayBritero.Pla.DefPlayer12 = txtDefPlayer12.Text.Trim
        PlayBritero.Pla.DefPlayer13 = txtDefPlayer13.Text.Trim
        PlayBritero.Pla.DefPlayer14 = txtDefPlayer14.Text.Trim
        PlayBritero.Pla.DefPlayer15 = txtDefPlayer15.Text.Trim
        PlayBritero.Pla.DefPlayer16 = txtDefPlayer16.Text.Trim
        PlayBritero.Pla.DefPlayer17 = txtDefPlayer17.Text.Trim
        PlayBritero.Pla.DefPlayer18 = txtDefPlayer18.Text.Trim
        PlayBritero.Pla.DefPlayer19 = txtDefPlayer19.Text.Trim
        PlayBritero.Pla.DefPlayer20 = txtDefPlayer20.Text.Trim
        PlayBritero.Pla.OffRating1 = txtOffRating1.Text.Trim
        PlayBritero.Pla.OffRating2 = txtOffRating2.Text.Trim
        PlayBritero.Pla.OffRating3 = txtOffRating3.Text.Trim
        PlayBritero.Pla.OffRating4 = txtOffRating4.Text.Trim
        PlayBritero.Pla.OffRating5 = txtOffRating5.Text.Trim
        PlayBritero.Pla.OffRating6 = txtOffRating6.Text.Trim
        PlayBritero.Pla.OffRating7 = txtOffRating7.Text.Trim
        PlayBritero.Pla.OffRating8 = txtOffRating8.Text.Trim
        PlayBritero.Pla.OffRating9 = txtOffRating9.Text.Trim
        PlayBritero.Pla.OffRating10 = txtOffRating10.Text.Trim
        PlayBritero.Pla.OffRating11 = txtOffRating11.Text.Trim
        PlayBritero.Pla.OffRating12 = txtOffRating12.Text.Trim
        PlayBritero.Pla.OffRating13 = txtOffRating13.Text.Trim
        PlayBritero.Pla.OffRating14 = txtOffRating14.Text.Trim
        PlayBritero.Pla.OffRating15 = txtOffRating15.Text.Trim
        PlayBritero.Pla.OffRating16 = txtOffRating16.Text.Trim
        PlayBritero.Pla.OffRating17 = txtOffRating17.Text.Trim
        PlayBritero.Pla.OffRating18 = txtOffRating18.Text.Trim
        PlayBritero.Pla.OffRating19 = txtOffRating19.Text.Trim
        PlayBritero.Pla.OffRating20 = txtOffRating20.Text.Trim
        PlayBritero.Pla.DefRating1 = txtDefRating1.Text.Trim
        PlayBritero.Pla.DefRating2 = txtDefRating2.Text.Trim
        PlayBritero.Pla.DefRating3 = txtDefRating3.Text.Trim
        PlayBritero.Pla.DefRating4 = txtDefRating4.Text.Trim
        PlayBritero.Pla.DefRating5 = txtDefRating5.Text.Trim
        PlayBritero.Pla.DefRating6 = txtDefRating6.Text.Trim
        PlayBritero.Pla.DefRating7 = txtDefRating7.Text.Trim
        PlayBritero.Pla.DefRating8 = txtDefRating8.Text.Trim
        PlayBritero.Pla.DefRating9 = txtDefRating9.Text.Trim
        PlayBritero.Pla.DefRating10 = txtDefRating10.Text.Trim
        PlayBritero.Pla.DefRating11 = txtDefRating11.Text.Trim
        PlayBritero.Pla.DefRating12 = txtDefRating12.Text.Trim
        PlayBritero.Pla.DefRating13 = txtDefRating13.Text.Trim
        PlayBritero.Pla.DefRating14 = txtDefRating14.Text.Trim
        PlayBritero.Pla.DefRating15 = txtDefRating15.Text.Trim
        PlayBritero.Pla.DefRating16 = txtDefRating16.Text.Trim
        PlayBritero.Pla.DefRating17 = txtDefRating17.Text.Trim
        PlayBritero.Pla.DefRating18 = txtDefRating18.Text.Trim
        PlayBritero.Pla.DefRating19 = txtDefRating19.Text.Trim
        PlayBritero.Pla.DefRating20 = txtDefRating20.Text.Trim
        PlayBritero.Pla.BallCarrier1 = txtBallCarrier1.Text.Trim
        PlayBritero.Pla.BallCarrier2 = txtBallCarrier2.Text.Trim
        PlayBritero.Pla.BallCarrier3 = txtBallCarrier3.Text.Trim
        PlayBritero.Pla.BallCarrier4 = txtBallCarrier4.Text.Trim
        PlayBritero.Pla.BallCarrier5 = txtBallCarrier5.Text.Trim
        PlayBritero.Pla.BallCarrier6 = txtBallCarrier6.Text.Trim
        PlayBritero.Pla.BallCarrier7 = txtBallCarrier7.Text.Trim
        PlayBritero.Pla.BallCarrier8 = txtBallCarrier8.Text.Trim
        PlayBritero.Pla.BallCarrier9 = txtBallCarrier9.Text.Trim
        PlayBritero.Pla.BallCarrier10 = txtBallCarrier10.Text.Trim
        PlayBritero.Pla.BallCarrier11 = txtBallCarrier11.Text.Trim
        PlayBritero.Pla.BallCarrier12 = txtBallCarrier12.Text.Trim
        PlayBritero.Pla.BallCarrier13 = txtBallCarrier13.Text.Trim
        PlayBritero.Pla.BallCarrier14 = txtBallCarrier14.Text.Trim
        PlayBritero.Pla.BallCarrier15 = txtBallCarrier15.Text.Trim
        PlayBritero.Pla.BallCarrier16 = txtBallCarrier16.Text.Trim
        PlayBritero.Pla.BallCarrier17 = txtBallCarrier17.Text.Trim
        PlayBritero.Pla.BallCarrier18 = txtBallCarrier18.Text.Trim
        PlayBritero.Pla.BallCarrier19 = txtBallCarrier19.Text.Trim
        PlayBritero.Pla.BallCarrier20 = txtBallCarrier20.Text.Trim

        ' New motion data entered
        PlayBritero.Pla.Location1QB = txtLocQB1.Text
        ' From Location1QB onward, the motion and location values are copied without Trim, unlike
        ' the fields above, so any surrounding spaces are stored exactly as typed.
        PlayBritero.Pla.Location2QB = txtLocQB2.Text
        PlayBritero.Pla.Location1SE = txtLocSE1.Text
        PlayBritero.Pla.Location2SE = txtLocSE2.Text
        PlayBritero.Pla.Location1FL = txtLocFL1.Text
        PlayBritero.Pla.Location2FL = txtLocFL2.Text
        PlayBritero.Pla.Location1TE = txtLocTE1.Text
        PlayBritero.Pla.Location2TE = txtLocTE2.Text
        PlayBritero.Pla.Location1FB = txtLocFB1.Text
        PlayBritero.Pla.Location2FB = txtLocFB2.Text
        PlayBritero.Pla.Location1HB = txtLocHB1.Text
        PlayBritero.Pla.Location2HB = txtLocHB2.Text
        ' MotionMan and MotionLocation are also taken as raw text, with no check that they match
        ' any of the QB, SE, FL, TE, FB or HB location fields above.
        PlayBritero.Pla.MotionMan = txtMotionMan.Text
        PlayBritero.Pla.MotionLocation = txtMotionLoc.Text

        ' Overwrites record PlayBritero.PlayCurrentRecord in the file opened under number
        ' PlayBritero.PlayNum, writing the whole Pla structure, including any fields this form does
        ' not set. Record numbers start at 1, which is why navigation never goes below 1.
        FilePut(PlayBritero.PlayNum, PlayBritero.Pla, PlayBritero.PlayCurrentRecord)

    End Sub

    ''' <summary>
    ''' SavePlay must run before PlayCurrentRecord changes, because it writes to whatever record
    ''' PlayCurrentRecord names at that moment. Saving after the move would write the play on screen
    ''' over the neighbouring record.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        SavePlay()
        PlayBritero.PlayCurrentRecord = PlayBritero.PlayCurrentRecord + 1
        ' Going past the end undoes the increment rather than wrapping. For example, with
        ' PlayLastRecord = 10 and the current record at 10, the value becomes 11, fails the test
        ' and returns to 10, so the last play is saved and shown again.
        If PlayBritero.PlayCurrentRecord > PlayBritero.PlayLastRecord Then PlayBritero.PlayCurrentRecord = PlayBritero.PlayCurrentRecord - 1
        ShowPlay()
    End Sub

    ''' <summary>
    ''' The same save-first order as cmdNext applies here, so the play on screen is written back to
    ''' its own record before the position moves.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        SavePlay()
        PlayBritero.PlayCurrentRecord = PlayBritero.PlayCurrentRecord - 1
        ' The position is clamped at the first record. For example, from record 1 the value drops
        ' to 0 and is set back to 1, so the first play is shown again.
        If PlayBritero.PlayCurrentRecord < 1 Then PlayBritero.PlayCurrentRecord = 1
        ShowPlay()
    End Sub

    ''' <summary>
    ''' Jumps straight to PlayLastRecord with no clamping. The value read into PlayLastRecord
    ''' decides which record becomes current.
    ''' </summary>
    Private Sub cmdFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileEnd.Click
        SavePlay()
        PlayBritero.PlayCurrentRecord = PlayBritero.PlayLastRecord
        ShowPlay()
    End Sub

    ''' <summary>
    ''' Saves the current play, then returns to record 1, the lowest record number used by the file
    ''' calls.
    ''' </summary>
    Private Sub cmdFileBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileBegin.Click
        SavePlay()
        PlayBritero.PlayCurrentRecord = 1
        ShowPlay()
    End Sub

    ''' <summary>
    ''' Starts on record 1 and sizes the scroll bar to the record count read into
    ''' PlayBritero.PlayLastRecord. That value must be set before this form loads.
    ''' </summary>
    Private Sub frmPlayEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is expected in the application's startup folder, and the path is built
        ' from that folder each time the form loads.
        HelpProvider1.HelpNamespace = Application.StartupPath & "\help_org.chm"
        ' The starting position is reset here, so the form always opens on the first play,
        ' whatever record was current before.
        PlayBritero.PlayCurrentRecord = 1
        ' Only Maximum is set here. The scroll bar's Minimum keeps its existing value, and any
        ' link between the bar's value and PlayCurrentRecord is handled outside this handler.
        HScrollBar1.Maximum = PlayBritero.PlayLastRecord
        ' ShowPlay runs after both the position and the scroll bar range are set, so the first
        ' display uses record 1 and the final range.
        ShowPlay()
    End Sub

End Class
