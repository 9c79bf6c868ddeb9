' Moves play-by-play records between the form's random-access record file and an XML document of
' PBP elements under a PBPDATA root, and also generates record identifiers and forwards toolbar
' buttons to menu items. The XML side keeps a loaded XmlDocument in xmlPBP, a 1-based cursor
' XMLCurrentPBP and a count XMLLastPBP. Opening a local file or the web copy sets that count by
' probing PBP[n] until a node is missing, and the navigation buttons then move the cursor and call
' ShowXMLPBP. Export writes the current record into the XML, updating the element with the same
' IDENTIFIER in place or else appending a new one. Import copies the XML record at the cursor into
' a new last record of the record file, after rejecting an identifier the file already has. The
' xmlPBPWeb flag marks a copy read from the web, which export refuses to save.
Imports System
Imports System.Xml

Partial Public Class frmPlayByPlay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path ends by writing the whole document back to xmlPBPFile. Only the update path
    ''' returns early, so falling out of the loop always leads to an append.
    ''' </summary>
    Private Sub SaveXMLPBP()
        Dim xEle As XmlElement
        Dim x As Short

        ' These run before any PlayByPlayBritero.PlaByPla field is read, so the XML receives the
        ' record as it stands after SavePBP and ShowPBP.
        SavePBP()
        ShowPBP()

        x = 0
        Do
            x = x + 1
            Try
                ' x is the 1-based XPath position. With three PBP elements, positions 1 to 3 are
                ' compared. At position 4 SelectSingleNode returns Nothing, and reading InnerText
                ' throws, which the Catch turns into the end of the scan.
                If txtIdentifier.Text = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(x) & "]/IDENTIFIER").InnerText.Trim Then
                    MsgBox("This record is already in the open XML file. Updating record.")
                    ' The cursor moves to the matched element, so ShowXMLPBP after export displays
                    ' the record just written.
                    XMLCurrentPBP = x
                    ' Update record
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/RESULTNUMBER")
                    ' IDENTIFIER is the match key and is not rewritten, and EXTRA2 to EXTRA5 are
                    ' not touched, so only these named fields change on an update.
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.ResultNumber
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/TYPEOFPLAY")
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.TypeOfPlay
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/FIELDPOSITION")
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.FieldPosition
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/RUNPLAYRESULT")
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.RunPlayResult
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/PASSPLAYRESULT")
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.PassPlayResult
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/SPEEDSETTING")
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.SpeedSetting
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/SCORESIT")
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.ScoreSit
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/PLAYBYPLAYTEXT")
                    ' Text fields pass through Trimmer and then Trim. Trim removes the line break
                    ' Trimmer appends, and a value starting with a null character comes out as an
                    ' empty string.
                    xEle.InnerText = Trimmer(PlayByPlayBritero.PlaByPla.PlayByPlayText, "", "").Trim
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/WEIRD")
                    xEle.InnerText = Trimmer(PlayByPlayBritero.PlaByPla.Weird, "", "").Trim
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/RETURNPLAYRESULT")
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.ReturnPlayResult
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/CONTRIBUTOR")
                    xEle.InnerText = Trimmer(PlayByPlayBritero.PlaByPla.Contributor, "", "").Trim
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/STYLE")
                    xEle.InnerText = Trimmer(PlayByPlayBritero.PlaByPla.Style, "", "").Trim
                    xEle = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/EXTRA1")
                    ' EXTRA1 carries the OutOfBounds value, which btnImport_Click reads back with
                    ' Val.
                    xEle.InnerText = PlayByPlayBritero.PlaByPla.OutOfBounds

                    xmlPBP.Save(xmlPBPFile)

                    Exit Sub
                End If
            Catch ex As Exception
                Exit Do
            End Try
        Loop

        ' This is reached only when no identifier matched. The new element takes the next position
        ' and becomes the cursor.
        XMLLastPBP = XMLLastPBP + 1
        XMLCurrentPBP = XMLLastPBP

        ' The element is created by xmlPBP itself, so it can be appended to that document.
        xEle = xmlPBP.CreateElement("PBP")

        ' The order of these appends fixes the ChildNodes indexes used below. A new child must go
        ' in at the same position in both lists, since index 11 must stay IDENTIFIER and index 13
        ' must stay EXTRA1.
        xEle.AppendChild(xmlPBP.CreateElement("RESULTNUMBER"))
        xEle.AppendChild(xmlPBP.CreateElement("TYPEOFPLAY"))
        xEle.AppendChild(xmlPBP.CreateElement("FIELDPOSITION"))
        xEle.AppendChild(xmlPBP.CreateElement("RUNPLAYRESULT"))
        xEle.AppendChild(xmlPBP.CreateElement("PASSPLAYRESULT"))
        xEle.AppendChild(xmlPBP.CreateElement("SPEEDSETTING"))
        xEle.AppendChild(xmlPBP.CreateElement("SCORESIT"))
        xEle.AppendChild(xmlPBP.CreateElement("PLAYBYPLAYTEXT"))
        xEle.AppendChild(xmlPBP.CreateElement("WEIRD"))
        xEle.AppendChild(xmlPBP.CreateElement("RETURNPLAYRESULT"))
        xEle.AppendChild(xmlPBP.CreateElement("CONTRIBUTOR"))
        xEle.AppendChild(xmlPBP.CreateElement("IDENTIFIER"))
        xEle.AppendChild(xmlPBP.CreateElement("STYLE"))
        xEle.AppendChild(xmlPBP.CreateElement("EXTRA1"))
        xEle.AppendChild(xmlPBP.CreateElement("EXTRA2"))
        xEle.AppendChild(xmlPBP.CreateElement("EXTRA3"))
        xEle.AppendChild(xmlPBP.CreateElement("EXTRA4"))
        xEle.AppendChild(xmlPBP.CreateElement("EXTRA5"))

        xEle.ChildNodes(0).InnerText = PlayByPlayBritero.PlaByPla.ResultNumber
        xEle.ChildNodes(1).InnerText = PlayByPlayBritero.PlaByPla.TypeOfPlay
        xEle.ChildNodes(2).InnerText = PlayByPlayBritero.PlaByPla.FieldPosition
        xEle.ChildNodes(3).InnerText = PlayByPlayBritero.PlaByPla.RunPlayResult
        xEle.ChildNodes(4).InnerText = PlayByPlayBritero.PlaByPla.PassPlayResult
        xEle.ChildNodes(5).InnerText = PlayByPlayBritero.PlaByPla.SpeedSetting
        xEle.ChildNodes(6).InnerText = PlayByPlayBritero.PlaByPla.ScoreSit
        xEle.ChildNodes(7).InnerText = Trimmer(PlayByPlayBritero.PlaByPla.PlayByPlayText, "", "").Trim
        xEle.ChildNodes(8).InnerText = Trimmer(PlayByPlayBritero.PlaByPla.Weird, "", "").Trim
        xEle.ChildNodes(9).InnerText = PlayByPlayBritero.PlaByPla.ReturnPlayResult
        xEle.ChildNodes(10).InnerText = Trimmer(PlayByPlayBritero.PlaByPla.Contributor, "", "").Trim
        xEle.ChildNodes(11).InnerText = Trimmer(PlayByPlayBritero.PlaByPla.Identifier, "", "").Trim
        xEle.ChildNodes(12).InnerText = Trimmer(PlayByPlayBritero.PlaByPla.Style, "", "").Trim
        xEle.ChildNodes(13).InnerText = PlayByPlayBritero.PlaByPla.OutOfBounds
        ' The four spare EXTRA fields are written empty, so each new PBP carries the full set of
        ' 18 children.
        xEle.ChildNodes(14).InnerText = ""
        xEle.ChildNodes(15).InnerText = ""
        xEle.ChildNodes(16).InnerText = ""
        xEle.ChildNodes(17).InnerText = ""

        ' A deep clone goes under the PBPDATA root, so the new record becomes the last PBP child,
        ' the position XMLLastPBP now names.
        xmlPBP.DocumentElement.AppendChild(xEle.CloneNode(True))

        xmlPBP.Save(xmlPBPFile)

    End Sub

    ''' <summary>
    ''' Export needs an open local file: with no file name, or with a copy read from the web,
    ''' nothing happens. ShowXMLPBP then shows the record SaveXMLPBP left at the cursor.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        If xmlPBPFile = "" Then Exit Sub
        If xmlPBPWeb = True Then Exit Sub

        SaveXMLPBP()
        ShowXMLPBP()

    End Sub

    ''' <summary>
    ''' Every existing record is read first, so an identifier already in the file stops the import
    ''' before anything changes.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim x As Short, Y As Short

        Me.Cursor = Cursors.WaitCursor

        For x = 1 To PlayByPlayBritero.PlayByPlayLastRecord
            FileGet(PlayByPlayBritero.PlayByPlayNum, PlaByPla, x)
            ' Check for duplicate identifiers/keys
            If txtXMLIdentifier.Text = PlaByPla.Identifier.Trim() Then
                MsgBox("This record is already in the PBP database.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Next

        ' For a web copy, reading one field of the current PBP serves as a probe. If the node is
        ' missing, the import ends with a message before the record count is raised.
        If xmlPBPWeb = True Then
            Try
                Y = Val(xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/TYPEOFPLAY").InnerText.Trim)
            Catch ex As Exception
                MsgBox("Error reading from web.  Check to make sure you are online.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If


        ' Update record
        PlayByPlayLastRecord = PlayByPlayLastRecord + 1
        ' The new record goes one past the last, so each import grows the file by exactly one
        ' record.
        PlayByPlayCurrentRecord = PlayByPlayLastRecord

        ' Fields are read by element name, so the child order in the XML does not matter here,
        ' unlike the indexed writes in SaveXMLPBP.
        PlaByPla.ResultNumber = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/RESULTNUMBER").InnerText.Trim
        PlaByPla.TypeOfPlay = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/TYPEOFPLAY").InnerText.Trim
        PlaByPla.FieldPosition = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/FIELDPOSITION").InnerText.Trim
        PlaByPla.RunPlayResult = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/RUNPLAYRESULT").InnerText.Trim
        PlaByPla.PassPlayResult = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/PASSPLAYRESULT").InnerText.Trim
        PlaByPla.SpeedSetting = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/SPEEDSETTING").InnerText.Trim
        PlaByPla.ScoreSit = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/SCORESIT").InnerText.Trim
        PlaByPla.PlayByPlayText = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/PLAYBYPLAYTEXT").InnerText.Trim
        PlaByPla.Weird = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/WEIRD").InnerText.Trim
        PlaByPla.Identifier = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/IDENTIFIER").InnerText.Trim
        PlaByPla.Contributor = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/CONTRIBUTOR").InnerText.Trim
        PlaByPla.ReturnPlayResult = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/RETURNPLAYRESULT").InnerText.Trim
        PlaByPla.Style = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/STYLE").InnerText.Trim
        ' EXTRA1 goes through Val, so text that is not numeric becomes 0.
        PlaByPla.OutOfBounds = Val(xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(XMLCurrentPBP) & "]/EXTRA1").InnerText.Trim)

        FilePut(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)

        ' The maximum is raised before the value is set because a scroll bar rejects a value above
        ' its maximum.
        Me.HScrollBar1.Maximum = PlayByPlayLastRecord
        ShowPBP()

        Me.lblRecord.Text = PlayByPlayCurrentRecord.ToString
        Me.HScrollBar1.Value = PlayByPlayCurrentRecord

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns x1, the trimmed text and x2, followed by a line break. Text that is empty, or that
    ''' starts with a character whose Asc code is 0, counts as empty, because the If treats 0 as
    ''' False. For example, "  Sweep left  " with empty x1 and x2 gives "Sweep left" plus vbNewLine.
    ''' </summary>
    Private Function Trimmer(ByVal s As String, ByVal x1 As String, ByVal x2 As String) As String

        If Len(s) >= 1 Then
            If Asc(Mid(s, 1, 1)) Then
                Trimmer = x1 & s.Trim & x2 & vbNewLine
            Else
                Trimmer = x1 & x2 & vbNewLine
            End If
        Else
            Trimmer = x1 & x2 & vbNewLine
        End If

    End Function

    ''' <summary>
    ''' Loads a local XPB file chosen in the dialog as the active XML document, counts its PBP
    ''' elements and shows the first one.
    ''' </summary>
    Private Sub mnuXMLOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuXMLOpen.Click
        Dim x As Short, y As Short

        OpenFileDialog1.Filter = "Gridiron Works Football Play by Play XML Files|*.XPB"
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        ' A cancelled dialog leaves the file already open as the active one.
        Dim ActiveFile As String = xmlPBPFile
        ' The placeholder is only a marker for the check after the dialog.
        xmlPBPFile = "*.XPB"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            xmlPBPFile = OpenFileDialog1.FileName
        Else
            xmlPBPFile = ActiveFile
            Exit Sub
        End If

        If xmlPBPFile = "*.XPB" Then Exit Sub

        Dim settings As New XmlReaderSettings()
        ' DTD declarations are ignored instead of raising an error during load.
        settings.DtdProcessing = DtdProcessing.Ignore
        Using reader As XmlReader = XmlReader.Create(xmlPBPFile, settings)
            xmlPBP.Load(reader)
        End Using

        ' Val never throws on text, so only a missing TYPEOFPLAY node ends this loop. With three
        ' records x reaches 4, giving XMLLastPBP 3; an empty file gives 0.
        x = 0
        Do
            x = x + 1
            Try
                y = Val(xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(x) & "]/TYPEOFPLAY").InnerText.Trim)
            Catch ex As Exception
                Exit Do
            End Try
        Loop

        XMLLastPBP = x - 1
        XMLCurrentPBP = 1

        ' A local file clears the web flag, which lets btnExport_Click save to it again.
        xmlPBPWeb = False

        ShowXMLPBP()

        grpXML.Enabled = True
        grpXML.Text = "XML Active File: " & xmlPBPFile

    End Sub

    ''' <summary>
    ''' Loads the shared play list from a fixed web address in place of a local file, then counts
    ''' records the same way mnuXMLOpen_Click does.
    ''' </summary>
    Private Sub mnuXMLView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuXMLView.Click

        Dim x As Short, Y As Short
        ' A failed read leaves the file already open as the active one.
        Dim ActiveFile As String = xmlPBPFile
        xmlPBPFile = "XMLPBP.XML"
        ' xmlPBPFile holds the web address so XmlReader.Create reads over the network, and it
        ' keeps that address after a successful load.
        xmlPBPFile = "http://www.gridironworks.example/Downloads/" & xmlPBPFile

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim settings As New XmlReaderSettings()
            settings.DtdProcessing = DtdProcessing.Ignore
            Using reader As XmlReader = XmlReader.Create(xmlPBPFile, settings)
                xmlPBP.Load(reader)
            End Using
        Catch ex As Exception
            MsgBox("Error trying to read PBP from web.  Check to make sure you are online.")
            xmlPBPFile = ActiveFile
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        x = 0
        Do
            x = x + 1
            Try
                Y = Val(xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & CStr(x) & "]/TYPEOFPLAY").InnerText.Trim)
            Catch ex As Exception
                Exit Do
            End Try
        Loop

        XMLLastPBP = x - 1
        XMLCurrentPBP = 1

        ' The flag stops btnExport_Click from saving to the address in xmlPBPFile, and it makes
        ' btnImport_Click probe the document first.
        xmlPBPWeb = True

        ShowXMLPBP()

        grpXML.Enabled = True
        grpXML.Text = "XML Active File: Internet File"

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The cursor is clamped to XMLLastPBP so repeated clicks stop on the last record.
    ''' </summary>
    Private Sub btnXMLNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXMLNext.Click

        XMLCurrentPBP = XMLCurrentPBP + 1
        If XMLCurrentPBP > XMLLastPBP Then XMLCurrentPBP = XMLLastPBP
        ShowXMLPBP()

    End Sub

    Private Sub btnXMLLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXMLLast.Click

        XMLCurrentPBP = XMLLastPBP
        ShowXMLPBP()

    End Sub

    ''' <summary>
    ''' The cursor is clamped to 1, the first XPath position.
    ''' </summary>
    Private Sub btnXMLPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXMLPrev.Click

        XMLCurrentPBP = XMLCurrentPBP - 1
        If XMLCurrentPBP < 1 Then XMLCurrentPBP = 1
        ShowXMLPBP()

    End Sub

    Private Sub btnXMLFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXMLFirst.Click

        XMLCurrentPBP = 1
        ShowXMLPBP()

    End Sub

    ''' <summary>
    ''' Gives every record contributor GW and an identifier of GW, the record number, then random
    ''' digits up to 14 characters. Record 7, for example, becomes GW7 followed by 11 digits. The
    ''' text boxes serve as scratch, so afterward they show the last record's values.
    ''' </summary>
    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Dim x As Short

        Me.Cursor = Cursors.WaitCursor

        For x = 1 To PlayByPlayLastRecord
            FileGet(PlayByPlayNum, PlaByPla, x)
            txtContributor.Text = "GW"
            txtIdentifier.Text = txtContributor.Text.Trim() & x.ToString
            ' Digits are added one at a time until the length reaches 14, so a prefix already 14
            ' characters or longer gets none.
            Do While Len(txtIdentifier.Text) < 14
                txtIdentifier.Text = txtIdentifier.Text & Int(Rnd() * 10).ToString
            Loop
            PlaByPla.Identifier = txtIdentifier.Text
            PlaByPla.Contributor = txtContributor.Text
            FilePut(PlayByPlayNum, PlaByPla, x)
        Next


        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the same form of identifier for the current record only, from the initials in the
    ''' Contributor box. The record is read before the check, but nothing is written while the box
    ''' is empty.
    ''' </summary>
    Private Sub btnIdentifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIdentifier.Click
        ' Generate ID for single record

        FileGet(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)

        If Me.txtContributor.Text.Trim = "" Then
            MsgBox("Enter your initials in the Contributor box.")
            Exit Sub
        End If

        ' For example, initials AB on record 12 give AB12 plus ten random digits.
        txtIdentifier.Text = txtContributor.Text.Trim() & PlayByPlayBritero.PlayByPlayCurrentRecord.ToString
        Do While Len(txtIdentifier.Text) < 14
            txtIdentifier.Text = txtIdentifier.Text & Int(Rnd() * 10).ToString
        Loop

        PlaByPla.Identifier = txtIdentifier.Text
        PlaByPla.Contributor = txtContributor.Text
        FilePut(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)

    End Sub

    ''' <summary>
    ''' These toolbar buttons forward to menu items with PerformClick, so each action runs only in
    ''' the menu's handler.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click

        mnuCopy.PerformClick()

    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click

        mnuPaste.PerformClick()

    End Sub

    Private Sub tbBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnExit.Click

        mnuExit.PerformClick()

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        ' Saving calls SavePBP directly instead of going through a menu item.
        SavePBP()

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click

        btnNew.PerformClick()

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

        ' Opens the help file named in HelpProvider1's HelpNamespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

    End Sub

    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click

        mnuCut.PerformClick()

    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCut.Click

        ' Cut and Undo act only on txtPBP, not on whichever box has focus.
        txtPBP.Cut()

    End Sub

    Private Sub UndoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripButton.Click

        mnuUndo.PerformClick()

    End Sub

    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUndo.Click

        txtPBP.Undo()

    End Sub

    ''' <summary>
    ''' Prefixes every record's play text with a fixed formation line and a line break, writes each
    ''' record back, then redisplays the current one. Each click adds another copy of the prefix.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim x As Short

        For x = 1 To PlayByPlayLastRecord
            FileGet(PlayByPlayNum, PlaByPla, x)
            PlaByPla.PlayByPlayText = "FM Formation, PN." & vbNewLine & PlaByPla.PlayByPlayText
            FilePut(PlayByPlayNum, PlaByPla, x)
        Next
        ShowPBP()
    End Sub
End Class
