' The form exports every play record from the open random-access play file to an XML document,
' closes itself, and steps through plays with a horizontal scroll bar. The export builds each
' piece of text in TEMP, copies it into TextBox1 and prints the textbox's text to the output file.
' The pieces go out in order: the XML header, then one PLAY block per record, then the closing
' root tag. Records are read with FileGet from the file number in PlayBritero.PlayNum into the
' shared Pla structure. The scroll handler calls SavePlay before it changes
' PlayBritero.PlayCurrentRecord and calls ShowPlay after, so edits land on the record that was
' being shown.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmPlayEditor
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes records 1 through PlayBritero.PlayLastRecord as PLAY elements under a single PLAYDATA
	''' root, in record order, each tagged with its record number.
	''' </summary>
	Private Sub mnuXMLPlayFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuXMLPlayFile.Click
		Dim N As Short
		Dim FileNumber As Short 'data file
		Dim Name As String
        FileNumber = 0
        Dim TEMP As String
        ' The header and root start tag are built before the save dialog opens, so TextBox1 shows
        ' them even when the user cancels.
        TEMP = "<?xml version='1.0' encoding='ISO-8859-1'?>" & vbCrLf
		TEMP = TEMP & "<!-- Play File -->" & vbCrLf
		TEMP = TEMP & "<PLAYDATA>" & vbCrLf
		' TextBox1 serves as the staging buffer: every Print call in this method writes
		' TextBox1.Text, so the text must be copied into the box before each Print.
		TextBox1.Text = TEMP
		
		If FileNumber <> 0 Then
			Dim tempArray(0) As Integer
			tempArray(0) = FileNumber
			FileClose(tempArray)
		End If
		' FreeFile picks an unused file number before the dialog opens; nothing is opened on it
		' until the user confirms a name.
		FileNumber = FreeFile
		
		'update common dialog control
		Name = "PLAYFILE.XML"
		' The dialog defaults to PLAYFILE.XML in the application's startup folder and lists only
		' *.XML files.
		SaveFileDialog1.FileName = Name
		SaveFileDialog1.Filter = "XML|*.XML"
		SaveFileDialog1.InitialDirectory = Application.StartupPath
		' Cancelling leaves the method before FileOpen, so no file is created or truncated and the
		' cursor is never changed.
		If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
		Name = SaveFileDialog1.FileName
		' Output mode creates the file or empties an existing one, so each export replaces earlier
		' contents.
		FileOpen(FileNumber, Name, OpenMode.Output, OpenAccess.Write)
		' Print adds no line break of its own; each chunk already ends in vbCrLf, which keeps one
		' tag per line.
		Print(FileNumber, TextBox1.Text)
		
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		TEMP = ""
        ' FileGet record numbers start at 1. When PlayLastRecord is 0, the loop body is skipped
        ' and the file holds only the header and the closing PLAYDATA tag.
        For N = 1 To PlayBritero.PlayLastRecord
            ' Each pass overwrites the shared Pla with record N, so after the loop Pla holds
            ' record PlayLastRecord and no longer the play shown in the editor.
            FileGet(PlayBritero.PlayNum, Pla, N)
            ' VB.Str puts a leading space before non-negative numbers, which Trim removes; for N =
            ' 7, Str gives " 7" and the attribute becomes num='7'.
            TEMP = TEMP & " <PLAY num='" & VB.Str(N).Trim & "'>" & vbCrLf
            ' Only the description passes through SecurityElement.Escape, which turns &, <, >,
            ' quote and apostrophe into entities; "Run & Shoot" is written as "Run &amp; Shoot".
            ' Every other field is inserted as it stands.
            TEMP = TEMP & "  <DESCRIPTION>" & System.Security.SecurityElement.Escape(Pla.Description.Trim) & "</DESCRIPTION>" & vbCrLf
            TEMP = TEMP & "  <PLAYTYPE>" & Pla.PlayType.Trim & "</PLAYTYPE>" & vbCrLf
            TEMP = TEMP & "   <BALLCARRIER>" & vbCrLf
            ' All twenty carrier slots are written on every record, as repeated CARRIER elements
            ' with no index attribute, so a reader can only match them to BallCarrier1..20 by
            ' their order.
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier1.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier2.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier3.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier4.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier5.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier6.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier7.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier8.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier9.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier10.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier11.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier12.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier13.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier14.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier15.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier16.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier17.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier18.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier19.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "    <CARRIER>" & Pla.BallCarrier20.ToString.Trim & "</CARRIER>" & vbCrLf
            TEMP = TEMP & "   </BALLCARRIER>" & vbCrLf
            TEMP = TEMP & "   <OFFENSIVEPLAYERS>" & vbCrLf
            ' The offensive player slots follow the same rule: twenty OFFPLAYER elements in field
            ' order 1..20, identified only by position.
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer1.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer2.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer3.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer4.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer5.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer6.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer7.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer8.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer9.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer10.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer11.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer12.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer13.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer14.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer15.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer16.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer17.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer18.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer19.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <OFFPLAYER>" & Pla.OffPlayer20.ToString.Trim & "</OFFPLAYER>" & vbCrLf
            TEMP = TEMP & "   </OFFENSIVEPLAYERS>" & vbCrLf
            TEMP = TEMP & "   <OFFENSIVERATINGS>" & vbCrLf
            ' The rating fields are already strings, so they are trimmed directly, with no
            ' ToString; padding left by fixed-length record storage is removed.
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating1.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating2.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating3.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating4.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating5.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating6.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating7.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating8.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating9.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating10.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating11.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating12.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating13.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating14.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating15.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating16.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating17.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating18.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating19.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "    <OFFRATING>" & Pla.OffRating20.Trim & "</OFFRATING>" & vbCrLf
            TEMP = TEMP & "   </OFFENSIVERATINGS>" & vbCrLf
            TEMP = TEMP & "   <DEFENSIVEPLAYERS>" & vbCrLf
            ' The twenty defensive player numbers follow the same positional layout as the
            ' offensive ones.
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer1.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer2.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer3.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer4.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer5.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer6.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer7.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer8.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer9.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer10.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer11.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer12.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer13.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer14.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer15.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer16.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer17.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer18.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer19.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "    <DEFPLAYER>" & Pla.DefPlayer20.ToString.Trim & "</DEFPLAYER>" & vbCrLf
            TEMP = TEMP & "   </DEFENSIVEPLAYERS>" & vbCrLf
            TEMP = TEMP & "   <DEFENSIVERATINGS>" & vbCrLf
            ' The defensive ratings mirror the offensive ratings: twenty trimmed strings in order.
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating1.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating2.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating3.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating4.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating5.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating6.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating7.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating8.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating9.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating10.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating11.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating12.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating13.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating14.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating15.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating16.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating17.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating18.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating19.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "    <DEFRATING>" & Pla.DefRating20.Trim & "</DEFRATING>" & vbCrLf
            TEMP = TEMP & "   </DEFENSIVERATINGS>" & vbCrLf
            ' The motion location and motion man are single values and are written as direct
            ' children of PLAY.
            TEMP = TEMP & "   <MOTION>" & Pla.MotionLocation.ToString.Trim & "</MOTION>" & vbCrLf
            TEMP = TEMP & "   <MOTIONMAN>" & Pla.MotionMan.ToString.Trim & "</MOTIONMAN>" & vbCrLf
            TEMP = TEMP & "   <LOCATIONS1>" & vbCrLf
            ' The first location set always goes out as six LOCATION1 elements in the order QB,
            ' SE, FL, TE, FB, HB; that order is the only thing that tells them apart.
            TEMP = TEMP & "    <LOCATION1>" & Pla.Location1QB.ToString.Trim & "</LOCATION1>" & vbCrLf
            TEMP = TEMP & "    <LOCATION1>" & Pla.Location1SE.ToString.Trim & "</LOCATION1>" & vbCrLf
            TEMP = TEMP & "    <LOCATION1>" & Pla.Location1FL.ToString.Trim & "</LOCATION1>" & vbCrLf
            TEMP = TEMP & "    <LOCATION1>" & Pla.Location1TE.ToString.Trim & "</LOCATION1>" & vbCrLf
            TEMP = TEMP & "    <LOCATION1>" & Pla.Location1FB.ToString.Trim & "</LOCATION1>" & vbCrLf
            TEMP = TEMP & "    <LOCATION1>" & Pla.Location1HB.ToString.Trim & "</LOCATION1>" & vbCrLf
            TEMP = TEMP & "   </LOCATIONS1>" & vbCrLf
            TEMP = TEMP & "   <LOCATIONS2>" & vbCrLf
            ' The second location set uses the same QB, SE, FL, TE, FB, HB order under LOCATION2.
            TEMP = TEMP & "    <LOCATION2>" & Pla.Location2QB.ToString.Trim & "</LOCATION2>" & vbCrLf
            TEMP = TEMP & "    <LOCATION2>" & Pla.Location2SE.ToString.Trim & "</LOCATION2>" & vbCrLf
            TEMP = TEMP & "    <LOCATION2>" & Pla.Location2FL.ToString.Trim & "</LOCATION2>" & vbCrLf
            TEMP = TEMP & "    <LOCATION2>" & Pla.Location2TE.ToString.Trim & "</LOCATION2>" & vbCrLf
            TEMP = TEMP & "    <LOCATION2>" & Pla.Location2FB.ToString.Trim & "</LOCATION2>" & vbCrLf
            TEMP = TEMP & "    <LOCATION2>" & Pla.Location2HB.ToString.Trim & "</LOCATION2>" & vbCrLf
            TEMP = TEMP & "   </LOCATIONS2>" & vbCrLf
            ' Line1 and Illustration are strings and are trimmed like the ratings.
            TEMP = TEMP & "   <LINE>" & Pla.Line1.Trim & "</LINE>" & vbCrLf
            TEMP = TEMP & "   <ILLUSTRATION>" & Pla.Illustration.Trim & "</ILLUSTRATION>" & vbCrLf
            TEMP = TEMP & " </PLAY>" & vbCrLf
            ' Each play's block is printed and TEMP is reset, so the string holds one record at a
            ' time rather than growing for the whole file. The textbox ends the loop showing the
            ' last block.
            TextBox1.Text = TEMP
            Print(FileNumber, TextBox1.Text)
            TEMP = ""
        Next N
        ' The closing root tag is written after the loop, and it is written even when there were
        ' no records, so the document stays well formed in structure.
        TEMP = TEMP & "</PLAYDATA>" & vbCrLf
        TextBox1.Text = TEMP
        Print(FileNumber, TextBox1.Text)
        TEMP = ""
		
		' The file is closed before the cursor goes back to default; the close flushes everything
		' printed so far to disk.
		Dim TempArray65(0) As Integer
		TempArray65(0) = FileNumber
		FileClose(TempArray65)
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Closing the form triggers its normal close sequence, so any close handlers run.
	''' </summary>
	Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' SavePlay runs first, while PlayCurrentRecord still points at the play being edited;
	''' reversing these steps would write the edits into the newly selected record.
	''' </summary>
	Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
		SavePlay()
        ' The scroll bar's value is used directly as the 1-based record number.
        PlayBritero.PlayCurrentRecord = HScrollBar1.Value
        ' The value is clamped to the last record. If the bar reports 12 and PlayLastRecord is 10,
        ' the current record becomes 10.
        If PlayBritero.PlayCurrentRecord > PlayBritero.PlayLastRecord Then PlayBritero.PlayCurrentRecord = PlayBritero.PlayLastRecord
		' ShowPlay then loads and displays the play at the updated PlayCurrentRecord.
		ShowPlay()
	End Sub
End Class
