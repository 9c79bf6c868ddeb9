' Edits plays held as numbered records in a file that is opened elsewhere. ShowPlay reads the
' record numbered by PlayBritero.PlayCurrentRecord from file number PlayBritero.PlayNum into the
' shared PlayBritero.Pla and copies each field into its control. It also loads the play's picture
' and names the formation from the record number. The picture is chosen through Button1, which
' accepts only files under the Plays folder and keeps just the file name. ShowPlay and the
' double-click viewer both rebuild the full path as PlaysFolder plus that name.
Imports System.IO
Partial Public Class frmPlayEditor
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' The Plays folder under the executable's folder, spelt with this system's path separator so
    ''' that it compares with the dialog's file names and opens with Image.FromFile.
    ''' </summary>
    Private ReadOnly Property PlaysFolder() As String
        Get
            ' With a startup path of C:\Game this gives C:\Game\Plays\. The trailing separator
            ' lets a plain prefix test in Button1_Click match only files inside that folder, and a
            ' bare file name can be appended directly.
            Return (Application.StartupPath & "\Plays\").Replace("\", IO.Path.DirectorySeparatorChar)
        End Get
    End Property

    ' The play's picture is shown full size in its own window.
    Private Sub picIllustration_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picIllustration.DoubleClick
        ' Trim drops any spaces around the label text so they don't become part of the file name
        ' the viewer is given.
        Dim Viewer As New frmDisplayPlay(PlaysFolder & lblIllustrationPath.Text.Trim)
        ' ShowDialog is modal, so the editor stays blocked until the viewer is closed.
        Viewer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lets the user pick the play's illustration, show it at once, and record its file name in
    ''' lblIllustrationPath.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.InitialDirectory = PlaysFolder
        ' Each description|pattern pair is one choice in the dialog, giving four types, with PNG
        ' listed first.
        OpenFileDialog1.Filter = "PNG Files|*.PNG|BitMap Files|*.BMP|JPG Files|*.JPG|GIF Files|*.GIF"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Compares the first Len(PlaysFolder) characters of the chosen path with the folder.
            ' With a folder of C:\Game\Plays\ (14 characters), C:\Game\Plays\run.png passes and
            ' C:\Game\Other\run.png fails.
            If Mid(OpenFileDialog1.FileName, 1, Len(PlaysFolder)) <> PlaysFolder Then
                ' Nothing on the form changes after this message.
                MsgBox("The file MUST reside in the same folder as the player file (the folder is " & Application.StartupPath & "\Plays).")
                Exit Sub
            Else
                ' Image.FromFile keeps the file open for as long as the image exists.
                Me.picIllustration.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)
                ' Only the bare name is kept. The folder is added back whenever the picture is
                ' loaded again.
                Me.lblIllustrationPath.Text = Path.GetFileName(OpenFileDialog1.FileName)
            End If
        Else
            ' A cancelled dialog leaves the current picture and name untouched.
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Reads record PlayBritero.PlayCurrentRecord from the file opened as PlayBritero.PlayNum into
    ''' PlayBritero.Pla, then copies every field into its control. The file must already be open under
    ''' that number before this is called.
    ''' </summary>
    Public Sub ShowPlay()
        ' The scroll bar is moved to match. Setting Value outside the bar's Minimum..Maximum range
        ' throws, so the record number must lie inside it.
        lblRecord.Text = PlayBritero.PlayCurrentRecord.ToString()
        HScrollBar1.Value = PlayBritero.PlayCurrentRecord

        ' FileGet reads the record at this 1-based position into the shared Pla, overwriting
        ' whatever record it held before. Every assignment below reads from this copy.
        FileGet(PlayBritero.PlayNum, PlayBritero.Pla, PlayBritero.PlayCurrentRecord)
        ' The fields map one-to-one onto controls of matching names, with twenty numbered slots in
        ' each group below.
        txtPlayType.Text = PlayBritero.Pla.PlayType
        txtDescription.Text = PlayBritero.Pla.Description
        txtLine1.Text = PlayBritero.Pla.Line1
        Me.lblIllustrationPath.Text = PlayBritero.Pla.Illustration
        txtOffPlayer1.Text = PlayBritero.Pla.OffPlayer1
        txtOffPlayer2.Text = PlayBritero.Pla.OffPlayer2
        txtOffPlayer3.Text = PlayBritero.Pla.OffPlayer3
        txtOffPlayer4.Text = PlayBritero.Pla.OffPlayer4
        txtOffPlayer5.Text = PlayBritero.Pla.OffPlayer5
        txtOffPlayer6.Text = PlayBritero.Pla.OffPlayer6
        txtOffPlayer7.Text = PlayBritero.Pla.OffPlayer7
        txtOffPlayer8.Text = PlayBritero.Pla.OffPlayer8
        txtOffPlayer9.Text = PlayBritero.Pla.OffPlayer9
        txtOffPlayer10.Text = PlayBritero.Pla.OffPlayer10
        txtOffPlayer11.Text = PlayBritero.Pla.OffPlayer11
        txtOffPlayer12.Text = PlayBritero.Pla.OffPlayer12
        txtOffPlayer13.Text = PlayBritero.Pla.OffPlayer13
        txtOffPlayer14.Text = PlayBritero.Pla.OffPlayer14
        txtOffPlayer15.Text = PlayBritero.Pla.OffPlayer15
        txtOffPlayer16.Text = PlayBritero.Pla.OffPlayer16
        txtOffPlayer17.Text = PlayBritero.Pla.OffPlayer17
        txtOffPlayer18.Text = PlayBritero.Pla.OffPlayer18
        txtOffPlayer19.Text = PlayBritero.Pla.OffPlayer19
        txtOffPlayer20.Text = PlayBritero.Pla.OffPlayer20
        txtOffRating1.Text = PlayBritero.Pla.OffRating1
        txtOffRating2.Text = PlayBritero.Pla.OffRating2
        txtOffRating3.Text = PlayBritero.Pla.OffRating3
        txtOffRating4.Text = PlayBritero.Pla.OffRating4
        txtOffRating5.Text = PlayBritero.Pla.OffRating5
        txtOffRating6.Text = PlayBritero.Pla.OffRating6
        txtOffRating7.Text = PlayBritero.Pla.OffRating7
        txtOffRating8.Text = PlayBritero.Pla.OffRating8
        txtOffRating9.Text = PlayBritero.Pla.OffRating9
        txtOffRating10.Text = PlayBritero.Pla.OffRating10
        txtOffRating11.Text = PlayBritero.Pla.OffRating11
        txtOffRating12.Text = PlayBritero.Pla.OffRating12
        txtOffRating13.Text = PlayBritero.Pla.OffRating13
        txtOffRating14.Text = PlayBritero.Pla.OffRating14
        txtOffRating15.Text = PlayBritero.Pla.OffRating15
        txtOffRating16.Text = PlayBritero.Pla.OffRating16
        txtOffRating17.Text = PlayBritero.Pla.OffRating17
        txtOffRating18.Text = PlayBritero.Pla.OffRating18
        txtOffRating19.Text = PlayBritero.Pla.OffRating19
        txtOffRating20.Text = PlayBritero.Pla.OffRating20
        txtDefPlayer1.Text = PlayBritero.Pla.DefPlayer1
        txtDefPlayer2.Text = PlayBritero.Pla.DefPlayer2
        txtDefPlayer3.Text = PlayBritero.Pla.DefPlayer3
        txtDefPlayer4.Text = PlayBritero.Pla.DefPlayer4
        txtDefPlayer5.Text = PlayBritero.Pla.DefPlayer5
        txtDefPlayer6.Text = PlayBritero.Pla.DefPlayer6
        txtDefPlayer7.Text = PlayBritero.Pla.DefPlayer7
        txtDefPlayer8.Text = PlayBritero.Pla.DefPlayer8
        txtDefPlayer9.Text = PlayBritero.Pla.DefPlayer9
        txtDefPlayer10.Text = PlayBritero.Pla.DefPlayer10
        txtDefPlayer11.Text = PlayBritero.Pla.DefPlayer11
        txtDefPlayer12.Text = PlayBritero.Pla.DefPlayer12
        txtDefPlayer13.Text = PlayBritero.Pla.DefPlayer13
        txtDefPlayer14.Text = PlayBritero.Pla.DefPlayer14
        txtDefPlayer15.Text = PlayBritero.Pla.DefPlayer15
        txtDefPlayer16.Text = PlayBritero.Pla.DefPlayer16
        txtDefPlayer17.Text = PlayBritero.Pla.DefPlayer17
        txtDefPlayer18.Text = PlayBritero.Pla.DefPlayer18
        txtDefPlayer19.Text = PlayBritero.Pla.DefPlayer19
        txtDefPlayer20.Text = PlayBritero.Pla.DefPlayer20
        txtDefRating1.Text = PlayBritero.Pla.DefRating1
        txtDefRating2.Text = PlayBritero.Pla.DefRating2
        txtDefRating3.Text = PlayBritero.Pla.DefRating3
        txtDefRating4.Text = PlayBritero.Pla.DefRating4
        txtDefRating5.Text = PlayBritero.Pla.DefRating5
        txtDefRating6.Text = PlayBritero.Pla.DefRating6
        txtDefRating7.Text = PlayBritero.Pla.DefRating7
        txtDefRating8.Text = PlayBritero.Pla.DefRating8
        txtDefRating9.Text = PlayBritero.Pla.DefRating9
        txtDefRating10.Text = PlayBritero.Pla.DefRating10
        txtDefRating11.Text = PlayBritero.Pla.DefRating11
        txtDefRating12.Text = PlayBritero.Pla.DefRating12
        txtDefRating13.Text = PlayBritero.Pla.DefRating13
        txtDefRating14.Text = PlayBritero.Pla.DefRating14
        txtDefRating15.Text = PlayBritero.Pla.DefRating15
        txtDefRating16.Text = PlayBritero.Pla.DefRating16
        txtDefRating17.Text = PlayBritero.Pla.DefRating17
        txtDefRating18.Text = PlayBritero.Pla.DefRating18
        txtDefRating19.Text = PlayBritero.Pla.DefRating19
        txtDefRating20.Text = PlayBritero.Pla.DefRating20
        txtBallCarrier1.Text = PlayBritero.Pla.BallCarrier1
        txtBallCarrier2.Text = PlayBritero.Pla.BallCarrier2
        txtBallCarrier3.Text = PlayBritero.Pla.BallCarrier3
        txtBallCarrier4.Text = PlayBritero.Pla.BallCarrier4
        txtBallCarrier5.Text = PlayBritero.Pla.BallCarrier5
        txtBallCarrier6.Text = PlayBritero.Pla.BallCarrier6
        txtBallCarrier7.Text = PlayBritero.Pla.BallCarrier7
        txtBallCarrier8.Text = PlayBritero.Pla.BallCarrier8
        txtBallCarrier9.Text = PlayBritero.Pla.BallCarrier9
        txtBallCarrier10.Text = PlayBritero.Pla.BallCarrier10
        txtBallCarrier11.Text = PlayBritero.Pla.BallCarrier11
        txtBallCarrier12.Text = PlayBritero.Pla.BallCarrier12
        txtBallCarrier13.Text = PlayBritero.Pla.BallCarrier13
        txtBallCarrier14.Text = PlayBritero.Pla.BallCarrier14
        txtBallCarrier15.Text = PlayBritero.Pla.BallCarrier15
        txtBallCarrier16.Text = PlayBritero.Pla.BallCarrier16
        txtBallCarrier17.Text = PlayBritero.Pla.BallCarrier17
        txtBallCarrier18.Text = PlayBritero.Pla.BallCarrier18
        txtBallCarrier19.Text = PlayBritero.Pla.BallCarrier19
        txtBallCarrier20.Text = PlayBritero.Pla.BallCarrier20

        ' Each of the six positions has two location fields, shown in its 1 and 2 boxes.
        txtLocQB1.Text = PlayBritero.Pla.Location1QB
        txtLocQB2.Text = PlayBritero.Pla.Location2QB
        txtLocSE1.Text = PlayBritero.Pla.Location1SE
        txtLocSE2.Text = PlayBritero.Pla.Location2SE
        txtLocFL1.Text = PlayBritero.Pla.Location1FL
        txtLocFL2.Text = PlayBritero.Pla.Location2FL
        txtLocTE1.Text = PlayBritero.Pla.Location1TE
        txtLocTE2.Text = PlayBritero.Pla.Location2TE
        txtLocFB1.Text = PlayBritero.Pla.Location1FB
        txtLocFB2.Text = PlayBritero.Pla.Location2FB
        txtLocHB1.Text = PlayBritero.Pla.Location1HB
        txtLocHB2.Text = PlayBritero.Pla.Location2HB

        ' The motion player and where he moves to come from the same record.
        txtMotionMan.Text = PlayBritero.Pla.MotionMan
        txtMotionLoc.Text = PlayBritero.Pla.MotionLocation

        Dim sIllustration As String = ""
        ' Any failure here, such as an empty name, a missing file or an unreadable image, clears
        ' the picture. That way the previous record's image isn't left on screen.
        Try
            sIllustration = Application.StartupPath & "\Plays\" & PlayBritero.Pla.Illustration.Trim
            picIllustration.BackgroundImage = Image.FromFile(PlaysFolder & PlayBritero.Pla.Illustration.Trim)
        Catch e As Exception
            picIllustration.BackgroundImage = Nothing
        End Try

        ' The formation is implied by the record's position, in bands of 50 records. For example,
        ' record 137 fails the <= 50 and <= 100 cases and matches <= 150, giving "2-TE". Anything
        ' above 300 falls to "Kicking, etc.", and a zero or negative number would show "Pro Set".
        Select Case PlayBritero.PlayCurrentRecord
            Case Is <= 50
                lblFormation.Text = "Pro Set"
            Case Is <= 100
                lblFormation.Text = "Ace"
            Case Is <= 150
                lblFormation.Text = "2-TE"
            Case Is <= 200
                lblFormation.Text = "I Formation"
            Case Is <= 250
                lblFormation.Text = "Run & Shoot"
            Case Is <= 300
                lblFormation.Text = "Shotgun"
            Case Else
                lblFormation.Text = "Kicking, etc."
        End Select

    End Sub

End Class
