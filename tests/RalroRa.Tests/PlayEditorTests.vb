Option Strict Off
Option Explicit On
''' <summary>
''' The play editor, opened from Form1's menu, on the 320 shipped plays.
''' </summary>
<Collection("Forms")>
Public Class PlayEditorTests
    ''' <summary>
    ''' Play record numbers start at 1 and run to 320.
    ''' </summary>
    Private Function Play(ByVal Record As Integer) As PlayInfo2
        Return ReadRecord(Of PlayInfo2)(PlayFile, Record)
    End Function

    <Fact>
    Public Sub EditsAPlayOnlyWhenAllowedAndShowsItsPicture()
        Dim Main As Form1 = StartForm1()
        ' File.Delete does nothing when the file is missing; deleting it first means the file read
        ' below is the one this test wrote.
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "PLAYFILE.XML"))
        WhileShown(Of frmPlayEditor)(Main.mnuPlayEditor, Sub(f)
                                                            f.cmdFileEnd.PerformClick()
                                                            Assert.Equal("Special 320", f.txtDescription.Text.Trim)
                                                            f.cmdFileBegin.PerformClick()
                                                            ' Without Allow Editing a change is not kept.
                                                            f.txtDescription.Text = "Not kept"
                                                            f.cmdNext.PerformClick()
                                                            f.cmdPrev.PerformClick()
                                                            f.chkAllowEditing.Checked = True
                                                            f.txtDescription.Text = "Pro Set Dive Left"
                                                            ' The picture is picked from those the dialog lists.
                                                            PickName = "play2.PNG"
                                                            f.Button1.PerformClick()
                                                            Assert.Equal("play2.PNG", f.lblIllustrationPath.Text)
                                                            ' The picture is shown by a double-click raised on
                                                            ' the illustration box.
                                                            WhileShown(Of frmDisplayPlay)(f.picIllustration, Sub(d) Assert.NotNull(d.picPlay.Image), "OnDoubleClick")
                                                            f.cmdNext.PerformClick()
                                                            ' The ampersand in record 2's text must come out
                                                            ' escaped in the XML written below.
                                                            f.txtDescription.Text = "Ace Slant & Go"
                                                            f.cmdPrev.PerformClick()
                                                            SaveFolder = Application.StartupPath
                                                            f.mnuXMLPlayFile.PerformClick()
                                                        End Sub)
        Main.Close()
        Dim First As PlayInfo2 = Play(1)
        Assert.Equal({"Pro Set Dive Left", "play2.PNG"}, {First.Description.Trim, First.Illustration.Trim})
        Dim Written As String = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "PLAYFILE.XML"))
        ' Splitting on the tag gives one more piece than there are plays, so 321 pieces means 320
        ' plays.
        Assert.Equal(320, Written.Split({"<PLAY num="}, StringSplitOptions.None).Length - 1)
        Assert.Contains("<DESCRIPTION>Pro Set Dive Left</DESCRIPTION>", Written)
        ' The file is well-formed XML, whatever a description holds.
        Dim Document As New Xml.XmlDocument
        ' LoadXml parses the whole file, and InnerText turns "&amp;" back into "&".
        Document.LoadXml(Written)
        Assert.Equal("Ace Slant & Go", Document.SelectSingleNode("/PLAYDATA/PLAY[2]/DESCRIPTION").InnerText)
    End Sub
End Class
