' Turns a stored play-by-play template into readable text and creates and displays XML
' play-by-play files for this form. PlayByPlayReader saves pending edits, reloads the current
' record and runs the text box contents through a fixed sequence of PBPStripper substitutions that
' use generic position names; the result goes to txtTest. The new-file menu handler asks for a
' path, has NewXMLPBP write the current record as the file's single PBP entry, loads that file
' into xmlPBP and calls ShowXMLPBP. ShowXMLPBP reads the entry chosen by XMLCurrentPBP and decodes
' its numeric codes into labels, so xmlPBP must already be loaded and XMLCurrentPBP must be a
' 1-based index of an existing entry.
Partial Public Class frmPlayByPlay
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Builds a preview of the play-by-play text by replacing each placeholder token with a generic
    ''' name or caption. Later tokens are searched in text that earlier replacements already
    ''' inserted, so the order of the calls matters.
    ''' </summary>
    Public Sub PlayByPlayReader()
        Dim LineTemper12 As Integer ' the line begining of the PBP string at this stage of expansion & stripping
        Dim LineTemper30 As Short
        Dim FinalGain(1000) As Integer
        Dim OpponentsFinalGain(1000) As Integer
        Dim Groupee As Short
        Dim Flagger As Boolean
        Dim Formation As String

        SavePBP() ' Saves PBP data back to the file for not yet saved changes

        ' Reloads record PlayByPlayCurrentRecord into PlaByPla. Only its FieldPosition is used
        ' below; the template text itself comes from txtPBP.
        FileGet(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)

        'TXTPBP (play by play Scroll text box)
        'CAPTURES TEXT FROM SCROLLING BOX
        PlayByPlay = txtPBP.Text

        'ASSIGN TEXT WHICH MAY BE SUBSTITUTED IN FOR PRO FOOTBALL NAMES
        IntendedRec = "INTENDED RECEIVER"
        ' These names are written into arrays kept outside this method on every call, so any later
        ' reader of OffenseName or DefenseName sees these generic labels.
        OffenseName(0) = "QUARTERBACK"
        OffenseName(1) = "SPLIT END"
        OffenseName(2) = "FLANKER"
        OffenseName(3) = "TIGHT END"
        OffenseName(4) = "FULLBACK"
        OffenseName(5) = "HALFBACK"
        OffenseName(6) = "LEFT TACKLE"
        OffenseName(7) = "LEFT GUARD"
        OffenseName(8) = "CENTER"
        OffenseName(9) = "RIGHT GUARD"
        OffenseName(10) = "RIGHT TACKLE"
        DefenseName(0) = "LEFT DE"
        DefenseName(1) = "LEFT DT"
        DefenseName(2) = "RIGHT DT"
        DefenseName(3) = "RIGHT DE"
        DefenseName(4) = "LEFT LB"
        DefenseName(5) = "MIDDLE LB"
        DefenseName(6) = "RIGHT LB"
        DefenseName(7) = "LEFT CB"
        DefenseName(8) = "RIGHT CB"
        DefenseName(9) = "STRONG SAFETY"
        DefenseName(10) = "FREE SAFETY"

        'FIND CARRIER'S POSITION
        Carrier = 5

        ' Carrier 5 and Groupee 5 select HALFBACK and MIDDLE LB for the BC, DF and XSK tokens.
        Groupee = 5
        ' Maps the field-position code 0 to 5 onto a yard line from 5 to 95. Any other code leaves
        ' LineTemper30 at 0.
        Select Case PlaByPla.FieldPosition
            Case 0
                LineTemper30 = 5
            Case 1
                LineTemper30 = 20
            Case 2
                LineTemper30 = 40
            Case 3
                LineTemper30 = 60
            Case 4
                LineTemper30 = 80
            Case 5
                LineTemper30 = 95
        End Select


        Flagger = False
        ' Individual player carrier name included here because of pass completions, interceptions, fumbles, returns, etc.
        PlayByPlay = PBPStripper(PlayByPlay, "BC", OffenseName(Carrier))

        'REPLACE QUARTERBACK NAME
        PlayByPlay = PBPStripper(PlayByPlay, "QN", OffenseName(0))

        LineTemper12 = InStr(1, PlayByPlay, "DF", CompareMethod.Binary)
        PlayByPlay = PBPStripper(PlayByPlay, "DF", DefenseName(Groupee))
        PlayByPlay = PBPStripper(PlayByPlay, "XSK", DefenseName(Groupee))
        ' NYX must be replaced before YX, because YX is inside NYX; in the other order "NYX" would
        ' become "N" followed by the yard number.
        PlayByPlay = PBPStripper(PlayByPlay, "NYX", "NEW YARDLINE")
        ' Shows the distance to the nearer goal line, capped at 50. For example, code 4 gives 80,
        ' and 50 - |80 - 50| = 20; code 0 gives 5, and 50 - 45 = 5.
        PlayByPlay = PBPStripper(PlayByPlay, "YX", (50 - Math.Abs(LineTemper30 - 50)).ToString)
        ' IntendedReceiver is used as an index into OffenseName, so it must lie between 0 and 10.
        PlayByPlay = PBPStripper(PlayByPlay, "IX", OffenseName(IntendedReceiver))

        ' Determined by defensive pattern so therefore is equivalent to who was deep in pass defense but
        ' here, it replaces what is normally the name of the possible deep pass man.
        PlayByPlay = PBPStripper(PlayByPlay, "DPX", DefenseName(9))

        'REPLACE FORMATION NAME
        Formation = "Pro Set"
        PlayByPlay = PBPStripper(PlayByPlay, "FM", Formation)

        PlayByPlay = PBPStripper(PlayByPlay, "FX", OffensiveTeam)
        PlayByPlay = PBPStripper(PlayByPlay, "DX", "VISITOR")
        ' NDN is replaced before DN and NTG before TG for the same substring reason as NYX and YX.
        PlayByPlay = PBPStripper(PlayByPlay, "NDN", "NEW DOWN")
        PlayByPlay = PBPStripper(PlayByPlay, "DN", "OLD DOWN")
        PlayByPlay = PBPStripper(PlayByPlay, "NTG", "NEW TO GO")
        PlayByPlay = PBPStripper(PlayByPlay, "TG", "TO GO")
        PlayByPlay = PBPStripper(PlayByPlay, "YG", "YARDAGE GAINED")
        PlayByPlay = PBPStripper(PlayByPlay, "PN", "PLAY NAME AND CARRIER")
        PlayByPlay = PBPStripper(PlayByPlay, "BZ", "BLITZ DESCRIPTION")
        PlayByPlay = PBPStripper(PlayByPlay, "XTM", "TIME REMAINING IN QUARTER")
        PlayByPlay = PBPStripper(PlayByPlay, "XQT", "CURRENT QUARTER")
        PlayByPlay = PBPStripper(PlayByPlay, "XSC", "SCORE")

        ' The numbered tokens run last, after the shorter tokens above, and the inserted names are
        ' trimmed first.
        PlayByPlay = PBPStripper(PlayByPlay, "D00", DefenseName(0).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D01", DefenseName(1).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D02", DefenseName(2).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D03", DefenseName(3).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D04", DefenseName(4).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D05", DefenseName(5).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D06", DefenseName(6).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D07", DefenseName(7).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D08", DefenseName(8).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D09", DefenseName(9).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "D10", DefenseName(10).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O00", OffenseName(0).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O01", OffenseName(1).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O02", OffenseName(2).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O03", OffenseName(3).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O04", OffenseName(4).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O05", OffenseName(5).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O06", OffenseName(6).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O07", OffenseName(7).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O08", OffenseName(8).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O09", OffenseName(9).Trim)
        PlayByPlay = PBPStripper(PlayByPlay, "O10", OffenseName(10).Trim)

        ' Only the preview box is updated; txtPBP and the record keep the raw tokens.
        txtTest.Text = PlayByPlay

    End Sub

    ''' <summary>
    ''' Replaces every occurrence of c in p with n and returns the new string. Each pass searches
    ''' again from the start, so n must not contain c and c must not be empty (InStr finds an empty
    ''' string at position 1). In either case the loop never ends. Positions are held in a Short, so
    ''' a match past character 32767 cannot be stored.
    ''' </summary>
    Public Function PBPStripper(ByVal p As String, ByVal c As String, ByVal n As String) As String
        Dim LineTemper12 As Short
        Dim LineTemper14 As String
        Dim LineTemper13 As String
        Dim LengthTemp22 As Short

        ' In xxxtes, x replaced with desired character
        LengthTemp22 = Len(c)

        Do
            ' The binary comparison is case-sensitive, so "bc" is not treated as the token "BC".
            LineTemper12 = InStr(1, p, c, CompareMethod.Binary)

            If LineTemper12 <> 0 Then

                LineTemper14 = Mid$(p, 1, LineTemper12 - 1)
                LineTemper14 = LineTemper14 & n
                ' For example, with p = "BC RUNS", c = "BC" and n = "HALFBACK", the match is at 1
                ' and the left part is "". The right part is Mid(p, 3, 7 - 2) = " RUNS", which
                ' gives "HALFBACK RUNS". The next pass finds nothing and the loop ends.
                LineTemper13 = Mid$(p, LineTemper12 + CShort(LengthTemp22), Len(p) - ((LineTemper12 + LengthTemp22) - 1))
                p = LineTemper14 & LineTemper13

            End If

        Loop While LineTemper12 <> 0

        PBPStripper = p

    End Function

    ''' <summary>
    ''' Creates a new XML play-by-play file from the current record and makes it the active XML
    ''' file.
    ''' </summary>
    Private Sub mnuXMLNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXMLNew.Click
        xmlPBPFile = Application.StartupPath & "\NewPBP1.XPB"
        SaveFileDialog1.FileName = xmlPBPFile
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' The dialog only shows .XPB files and defaults to NewPBP1.XPB in the startup folder.
        SaveFileDialog1.Filter = "4th Street Football Play by Play XML Files|*.XPB"

        Me.Cursor = Cursors.WaitCursor

        ' The wait cursor was set before the dialog opened, so the cancel branch must restore it
        ' before leaving. On cancel, grpXML keeps its earlier enabled state and caption.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            xmlPBPFile = SaveFileDialog1.FileName
            NewXMLPBP()
            ' The file must be fully written and closed by NewXMLPBP before it is loaded, and
            ' ShowXMLPBP needs XMLCurrentPBP = 1, which NewXMLPBP sets.
            xmlPBP.Load(xmlPBPFile)
            ShowXMLPBP()
        Else
            xmlPBPFile = ""
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' xmlPBPWeb is cleared only after ShowXMLPBP has run. That first display therefore still
        ' sees whatever value was left from an earlier session.
        xmlPBPWeb = False
        XMLLastPBP = 1
        XMLCurrentPBP = 1
        grpXML.Enabled = True

        Me.Cursor = Cursors.Default
        grpXML.Text = "XML Active File: " & xmlPBPFile
    End Sub

    ''' <summary>
    ''' Overwrites xmlPBPFile with a document that holds one PBP element built from the record just
    ''' reread. The field tags match the XPath names that ShowXMLPBP reads back.
    ''' </summary>
    Private Sub NewXMLPBP()
        Dim x As System.IO.StreamWriter

        FileGet(PlayByPlayNum, PlaByPla, PlayByPlayCurrentRecord)

        ' The append flag is False, so an existing file is replaced. The ISO-8859-1 encoding
        ' matches the declaration written on the next line.
        x = New System.IO.StreamWriter(xmlPBPFile, False, System.Text.Encoding.GetEncoding("ISO-8859-1"))
        x.WriteLine("<?xml version='1.0' encoding='ISO-8859-1'?>")
        x.WriteLine("<!-- 4th Street Software Pro Football XPB Play by Play File-->")
        x.WriteLine("<PBPDATA>")
        x.WriteLine(" <PBP>")
        ' Each field is passed to Trimmer together with its opening and closing tags to form one
        ' element line.
        x.WriteLine("   " & Trimmer(PlaByPla.ResultNumber, "<RESULTNUMBER>", "</RESULTNUMBER>"))
        x.WriteLine("   " & Trimmer(PlaByPla.TypeOfPlay, "<TYPEOFPLAY>", "</TYPEOFPLAY>"))
        x.WriteLine("   " & Trimmer(PlaByPla.FieldPosition, "<FIELDPOSITION>", "</FIELDPOSITION>"))
        x.WriteLine("   " & Trimmer(PlaByPla.RunPlayResult, "<RUNPLAYRESULT>", "</RUNPLAYRESULT>"))
        x.WriteLine("   " & Trimmer(PlaByPla.PassPlayResult, "<PASSPLAYRESULT>", "</PASSPLAYRESULT>"))
        x.WriteLine("   " & Trimmer(PlaByPla.SpeedSetting, "<SPEEDSETTING>", "</SPEEDSETTING>"))
        x.WriteLine("   " & Trimmer(PlaByPla.ScoreSit, "<SCORESIT>", "</SCORESIT>"))
        x.WriteLine("   " & Trimmer(PlaByPla.PlayByPlayText.Trim, "<PLAYBYPLAYTEXT>", "</PLAYBYPLAYTEXT>"))
        x.WriteLine("   " & Trimmer(PlaByPla.Weird.Trim, "<WEIRD>", "</WEIRD>"))
        x.WriteLine("   " & Trimmer(PlaByPla.ReturnPlayResult, "<RETURNPLAYRESULT>", "</RETURNPLAYRESULT>"))
        x.WriteLine("   " & Trimmer(PlaByPla.Contributor.Trim, "<CONTRIBUTOR>", "</CONTRIBUTOR>"))
        x.WriteLine("   " & Trimmer(PlaByPla.Identifier.Trim, "<IDENTIFIER>", "</IDENTIFIER>"))
        x.WriteLine("   " & Trimmer(PlaByPla.Style.Trim, "<STYLE>", "</STYLE>"))
        ' EXTRA1 carries OutOfBounds, which ShowXMLPBP turns back into chkOutOfBounds. EXTRA2 to
        ' EXTRA5 are written empty.
        x.WriteLine("   <EXTRA1>" & PlaByPla.OutOfBounds.ToString & "</EXTRA1>")
        x.WriteLine("   <EXTRA2></EXTRA2>")
        x.WriteLine("   <EXTRA3></EXTRA3>")
        x.WriteLine("   <EXTRA4></EXTRA4>")
        x.WriteLine("   <EXTRA5></EXTRA5>")
        x.WriteLine(" </PBP>")
        x.WriteLine("</PBPDATA>")
        x.Close()

        XMLCurrentPBP = 1

    End Sub

    ''' <summary>
    ''' Fills the XML panel from the PBP entry at XMLCurrentPBP. XPath indexes start at 1, so PBP[1]
    ''' is the first entry.
    ''' </summary>
    Private Sub ShowXMLPBP()
        ' First get the type of play and set up where we get the result.
        Dim NumTemp As Short
        Dim TypeTemp As String

        lblXML.Text = XMLCurrentPBP
        Me.Cursor = Cursors.WaitCursor

        ' For a web source, reads TYPEOFPLAY once inside Try. A failed lookup then shows a message
        ' and stops here instead of failing in the unguarded reads below.
        If xmlPBPWeb Then
            Try
                NumTemp = CShort(Val(xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/TYPEOFPLAY").InnerText.Trim))
            Catch ex As Exception
                MsgBox("Error reading from web.  Check to make sure you are online.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

        End If

        ' The trimmed text is compared with numeric cases, so it must parse as a number. Codes 9
        ' and 10 count as run and pass, and 7 and 8 are returns.
        Select Case xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/TYPEOFPLAY").InnerText.Trim
            Case 0 : lblXMLPlayType.Text = "Speed Run" : TypeTemp = "R"
            Case 1 : lblXMLPlayType.Text = "Power Run" : TypeTemp = "R"
            Case 2 : lblXMLPlayType.Text = "Draw" : TypeTemp = "R"
            Case 3 : lblXMLPlayType.Text = "Screen Pass" : TypeTemp = "P"
            Case 4 : lblXMLPlayType.Text = "Short Pass" : TypeTemp = "P"
            Case 5 : lblXMLPlayType.Text = "Medium Pass" : TypeTemp = "P"
            Case 6 : lblXMLPlayType.Text = "Long Pass" : TypeTemp = "P"
            Case 7 : lblXMLPlayType.Text = "PT Return" : TypeTemp = "T"
            Case 8 : lblXMLPlayType.Text = "KO Return" : TypeTemp = "T"
            Case 9 : lblXMLPlayType.Text = "Any Run" : TypeTemp = "R"
            Case 10 : lblXMLPlayType.Text = "Any Pass" : TypeTemp = "P"
        End Select

        ' A play-type code outside 0 to 10 leaves TypeTemp unset and falls through to the return
        ' branch. Any result code with no matching case leaves the previous label text in place.
        If TypeTemp = "R" Then
            Select Case xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/RUNPLAYRESULT").InnerText.Trim
                Case 0 : lblXMLResult.Text = "NA"
                Case 1 : lblXMLResult.Text = "No Gain"
                Case 2 : lblXMLResult.Text = "1-2 Yds"
                Case 3 : lblXMLResult.Text = "3-5 Yds"
                Case 4 : lblXMLResult.Text = "6-10 Yds"
                Case 5 : lblXMLResult.Text = "11-30 Yds"
                Case 6 : lblXMLResult.Text = "31+ Yds"
                Case 7 : lblXMLResult.Text = "Fumble"
                Case 8 : lblXMLResult.Text = "Touchdown"
                Case 9 : lblXMLResult.Text = "Loss"
            End Select

        ElseIf TypeTemp = "P" Then
            Select Case xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/PASSPLAYRESULT").InnerText.Trim
                Case 0 : lblXMLResult.Text = "NA"
                Case 1 : lblXMLResult.Text = "Short Gain"
                Case 2 : lblXMLResult.Text = "7-20 Yds"
                Case 3 : lblXMLResult.Text = "20-40 Yds"
                Case 4 : lblXMLResult.Text = "40-50 Yds"
                Case 5 : lblXMLResult.Text = "50+ Yds"
                Case 6 : lblXMLResult.Text = "Fumble"
                Case 7 : lblXMLResult.Text = "Touchdown"
                Case 8 : lblXMLResult.Text = "Sack"
                Case 9 : lblXMLResult.Text = "Incomplete"
                Case 10 : lblXMLResult.Text = "Intercepted"
            End Select
        Else 'return
            ' Return plays are the only ones that use RETURNPLAYRESULT, which has its own 0 to 6
            ' scale.
            Select Case xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/RETURNPLAYRESULT").InnerText.Trim

                Case 0 : lblXMLResult.Text = "NA"
                Case 1 : lblXMLResult.Text = "Short Gain"
                Case 2 : lblXMLResult.Text = "Decent Gain"
                Case 3 : lblXMLResult.Text = "Long Gain"
                Case 4 : lblXMLResult.Text = "Touchdown"
                Case 5 : lblXMLResult.Text = "Fumble"
                Case 6 : lblXMLResult.Text = "Fair Catch"
            End Select
        End If

        ' These reads have no guard, so a missing element stops the method with the wait cursor
        ' still showing.
        txtXMLPBP.Text = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/PLAYBYPLAYTEXT").InnerText.Trim
        txtXMLContributor.Text = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/CONTRIBUTOR").InnerText.Trim
        txtXMLIdentifier.Text = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/IDENTIFIER").InnerText.Trim
        txtXMLStyle.Text = xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/STYLE").InnerText.Trim

        ' Val converts the text to a number, and any nonzero number checks the box. Text that does
        ' not begin with a digit gives 0.
        chkOutOfBounds.Checked = Val(xmlPBP.SelectSingleNode("/PBPDATA/PBP[" & XMLCurrentPBP & "]/EXTRA1").InnerText.Trim)
        Me.Cursor = Cursors.Default

    End Sub

End Class
