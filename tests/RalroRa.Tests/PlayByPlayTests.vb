Option Strict Off
Option Explicit On
Imports System.Linq
''' <summary>
''' The play-by-play template editor, opened from Form1's menu. Five templates ship.
''' </summary>
<Collection("Forms")>
Public Class PlayByPlayTests
    ''' <summary>
    ''' Template record numbers start at 1; the five shipped templates fill records 1 to 5, so each
    ''' new one added takes the next record.
    ''' </summary>
    Private Function Template(ByVal Record As Integer) As PlayByPlayType
        Return ReadRecord(Of PlayByPlayType)(PlayByPlayFile, Record)
    End Function

    <Fact>
    Public Sub BrowsesSearchesAddsEditsAndTestsTemplates()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmPlayByPlay)(Main.mnuPlayByPlay, Sub(f)
                                                             ' File End lands on record 5, the last shipped
                                                             ' template.
                                                             f.btnFileEnd.PerformClick()
                                                             Assert.Equal("5", f.lblRecord.Text)
                                                             f.btnPrev.PerformClick()
                                                             f.btnFileBegin.PerformClick()
                                                             ' Search moves to a template whose text holds the
                                                             ' word, and the sample test below uses that
                                                             ' template.
                                                             f.txtSearch.Text = "sacked"
                                                             f.btnSearch.PerformClick()
                                                             Assert.Contains("sacked", f.txtPBP.Text)
                                                             ' The sample names fill the template's codes.
                                                             f.btnTest.PerformClick()
                                                             Assert.Equal("QUARTERBACK drops back... he is sacked by MIDDLE LB!", f.txtTest.Text.Trim)
                                                             ' New needs the contributor's initials.
                                                             f.txtContributor.Text = ""
                                                             f.btnNew.PerformClick()
                                                             f.txtContributor.Text = "ABC"
                                                             f.btnNew.PerformClick()
                                                             f.txtPBP.Text = "BC slips and falls at the YX."
                                                             ' Cut and undo, then copy and paste over the selection.
                                                             f.txtPBP.Select(0, 3)
                                                             f.mnuCut.PerformClick()
                                                             Assert.Equal("slips and falls at the YX.", f.txtPBP.Text)
                                                             f.mnuUndo.PerformClick()
                                                             Assert.Equal("BC slips and falls at the YX.", f.txtPBP.Text)
                                                             ' "BC" is copied, then the two characters before the
                                                             ' final full stop, "YX", are selected, so the paste
                                                             ' replaces them with "BC".
                                                             f.txtPBP.Select(0, 2)
                                                             f.mnuCopy.PerformClick()
                                                             f.txtPBP.Select(f.txtPBP.Text.Length - 3, 2)
                                                             f.txtPBP.Focus()
                                                             f.mnuPaste.PerformClick()
                                                             Assert.Equal("BC slips and falls at the BC.", f.txtPBP.Text)
                                                             ' The original text is restored before Save, so
                                                             ' record 6 keeps "BC slips and falls at the YX.".
                                                             f.txtPBP.Text = "BC slips and falls at the YX."
                                                             f.SaveToolStripButton.PerformClick()
                                                             ' Next from record 6, the last one, gives the "End
                                                             ' of File Encountered" message.
                                                             f.btnNext.PerformClick()
                                                             f.btnFileBegin.PerformClick()
                                                             f.txtContributor.Text = "XY"
                                                             ' The identifier of record 1 is rebuilt from the
                                                             ' contributor's initials, checked below as starting
                                                             ' "XY1" and 14 characters long.
                                                             f.btnIdentifier.PerformClick()
                                                         End Sub)
        Main.Close()
        ' Only these two boxes, and in this order.
        Assert.Equal({"Please enter your initials in the Contributor text box.", "End of File Encountered"}, MessageTexts)
        Dim Added As PlayByPlayType = Template(6)
        Assert.Equal("BC slips and falls at the YX.", Added.PlayByPlayText.Trim)
        Assert.StartsWith("ABC", Added.Identifier)
        Assert.StartsWith("XY1", Template(1).Identifier)
        Assert.Equal(14, Template(1).Identifier.Trim.Length)
    End Sub

    <Fact>
    Public Sub WritesAndMergesXmlTemplatesAndReadsThemFromTheWeb()
        Dim Main As Form1 = StartForm1()
        ' The file is removed first so that its template count reflects this test only.
        Dim XmlFile As String = IO.Path.Combine(Application.StartupPath, "NewPBP1.XPB")
        If IO.File.Exists(XmlFile) Then IO.File.Delete(XmlFile)
        WhileShown(Of frmPlayByPlay)(Main.mnuPlayByPlay, Sub(f)
                                                             ' A new XML file holds the current template; Export adds the next one.
                                                             SaveFolder = Application.StartupPath
                                                             f.mnuXMLNew.PerformClick()
                                                             ' Record 2 is marked out of bounds, saved and
                                                             ' exported as the file's second template.
                                                             f.btnNext.PerformClick()
                                                             f.chkOutOfBounds.Checked = True
                                                             f.SaveToolStripButton.PerformClick()
                                                             f.btnExport.PerformClick()
                                                             ' Exporting it again updates it in place.
                                                             f.btnExport.PerformClick()
                                                             ' A new template, with its blank fields, is exported and read back.
                                                             f.txtContributor.Text = "ABC"
                                                             ' The new template, record 6, is exported with its
                                                             ' blank fields as the third entry.
                                                             f.btnNew.PerformClick()
                                                             f.btnExport.PerformClick()
                                                             OpenName = XmlFile
                                                             f.mnuXMLOpen.PerformClick()
                                                             f.btnXMLLast.PerformClick()
                                                             Assert.Equal("3", f.lblXML.Text)
                                                             ' A template already in the file is not merged twice.
                                                             f.btnImport.PerformClick()
                                                             ' A cancelled Open, and a web view that finds no file, leave this file to Export.
                                                             Answer = DialogResult.Cancel
                                                             ' The cancelled Open gives no box and leaves the
                                                             ' open file in place.
                                                             f.mnuXMLOpen.PerformClick()
                                                             Answer = DialogResult.Yes
                                                             ' Exporting the changed text of the third template
                                                             ' gives the third "Updating" message and rewrites
                                                             ' PBP[3].
                                                             f.txtPBP.Text = "BC breaks free."
                                                             f.SaveToolStripButton.PerformClick()
                                                             f.btnExport.PerformClick()
                                                             ' With no file on the server, the web view gives the
                                                             ' read error, and the next export still goes to the
                                                             ' local file, giving the last "Updating".
                                                             IO.File.Delete(IO.Path.Combine(Site(), "Downloads", "XMLPBP.XML"))
                                                             f.mnuXMLView.PerformClick()
                                                             f.btnExport.PerformClick()
                                                             ' The web's file carries one template the file lacks.
                                                             IO.File.WriteAllText(IO.Path.Combine(Site(), "Downloads", "XMLPBP.XML"), IO.File.ReadAllText(XmlFile).Replace(Template(2).Identifier.Trim, "WEB00000000001"))
                                                             f.mnuXMLView.PerformClick()
                                                             ' Last, then Previous, lands on that second entry,
                                                             ' and the import adds it as record 7.
                                                             f.btnXMLLast.PerformClick()
                                                             f.btnXMLPrev.PerformClick()
                                                             f.btnImport.PerformClick()
                                                         End Sub)
        Main.Close()
        Dim Updating As String = "This record is already in the open XML file. Updating record."
        ' The five boxes, in the order the steps above produce them.
        Assert.Equal({Updating, "This record is already in the PBP database.", Updating, "Error trying to read PBP from web.  Check to make sure you are online.", Updating}, MessageTexts)
        Dim Written As New Xml.XmlDocument
        Written.Load(XmlFile)
        Assert.Equal(3, Written.SelectNodes("/PBPDATA/PBP").Count)
        Assert.Equal("", Written.SelectSingleNode("/PBPDATA/PBP[3]/WEIRD").InnerText)
        Assert.Equal("BC breaks free.", Written.SelectSingleNode("/PBPDATA/PBP[3]/PLAYBYPLAYTEXT").InnerText)
        Assert.Equal("WEB00000000001", Template(7).Identifier.Trim)
        ' Record 7 must carry record 2's text and out-of-bounds flag.
        Assert.Equal({Template(2).PlayByPlayText, Template(2).OutOfBounds.ToString}, {Template(7).PlayByPlayText, Template(7).OutOfBounds.ToString})
    End Sub
End Class
