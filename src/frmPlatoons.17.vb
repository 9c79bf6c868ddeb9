Option Strict Off
Option Explicit On
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Downloads two XML files and writes them into the program's random-access data files. First
    ''' the season's player fix file comes from a fixed downloads folder. Each PLAYER entry in it
    ''' overwrites the player record whose number it carries, and the player file grows when needed.
    ''' Then the league's roster/platoon file comes from the league's own web address and is checked
    ''' against the current league and season. It then rewrites the team names, the 56 team records,
    ''' each rostered player's salary and status for this league, and the platoon arrays.
    ''' </summary>
    Private Sub mnuImportWeb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImportWeb.Click
        'This loads the document and prompts the user if they want ot import
        'This loads both the player fix file as well as the Roster/Platoon

        'Roster Fix File
        Dim m_XMLDocument, m_XMLDocumentPlayer As New System.Xml.XmlDocument
        ' storyline collects one numbered line per imported fix, and it is copied to the clipboard
        ' at the end.
        Dim wstemp, storyline As String
        ' x and y are reused as loop counters across several passes; being Short, they cap any
        ' count at 32767.
        Dim x, y, Lastrecord, PlayerNumRead As Short
        Dim answer As DialogResult
        Dim ResultRecord, URLFilename As String
        ' Starts at 0 and only grows, so it ends as the highest player number listed on any roster
        ' in the league file.
        Dim LastPlayerNumber As Short
        ' Counts player records actually written from the fix file; entries skipped for a
        ' non-positive number are not counted.
        Dim FixesImported As Short

        ' Because it starts as a single space, the clipboard text begins with a space before "1.
        ' ".
        storyline = " "

        ' A YesNo box returns Yes or No, and any answer other than Yes ends the handler before any
        ' download.
        answer = MsgBox("Depending upon your connection speed, this may take several minutes.  Proceed? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Web Import!!!")

        If answer = DialogResult.Cancel Or answer = DialogResult.No Then
            Exit Sub
        End If

        ' The wait cursor set here is put back to the default on each exit path below.
        Me.Cursor = Cursors.WaitCursor

        'The player file is different from the roster and platoon file and it has to be in the same webaddress

        'Concatenate the web address
        URLFilename = "FixFile" & LeagueBritero.League.Season.Trim & ".XML"
        ' The fix file name carries the trimmed season between FixFile and .XML, so each season
        ' has its own file in the same downloads folder.
        URLFilename = "http://www.fixfiles.example/Downloads/" & URLFilename

        'Load the player file
        Try
            ' Clearing the resolver keeps the document from resolving external entities or DTDs it
            ' refers to.
            m_XMLDocumentPlayer.XmlResolver = Nothing
            ' Load throws on a network failure, a missing file or malformed XML, and the Catch
            ' turns that into a message.
            m_XMLDocumentPlayer.Load(URLFilename)
        Catch exc As Exception
            'No file exists with this season name - new file must be created
            'default to a blank XML file
            If Val(LeagueBritero.League.Season) = 0 Then
                ' A season that Val reads as 0, such as a blank one or one not starting with
                ' digits, is reported first, because the file name built from it has no usable
                ' season.
                MsgBox("Go back to the opening screen and type in the Season you are working with, press save, and then try again.")
                Me.Cursor = Cursors.Default : Exit Sub
            Else
                ' Any other load failure, with a numeric season, is reported as a connection
                ' problem.
                MsgBox("The program could not access file " + URLFilename + ". " + vbCrLf + "Make sure you are connected to the web! ")
                Me.Cursor = Cursors.Default : Exit Sub
            End If

        End Try

        ' Both sides go through Val, so "1999" and " 1999 " compare equal. A fix file whose YEAR
        ' differs from the working season is refused before anything is written. The file must
        ' have a /FIXFILE/YEAR node, or reading InnerText throws.
        If Val(LeagueBritero.League.Season) <> Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/YEAR").InnerText.Trim) Then
            MsgBox("This FixFile was created for " + m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/YEAR").InnerText.Trim + " and you are working with season " + LeagueBritero.League.Season + ". " + vbCrLf + "Exiting")
            Me.Cursor = Cursors.Default : Exit Sub
        End If

        'read entire file into memory to get number of records
        x = 0
        ' The condition is always true, so the loop ends only through the Catch. It probes
        ' PLAYER[1], PLAYER[2] and onward until one has no LAST_NAME node. At that point
        ' SelectSingleNode returns Nothing and reading InnerText throws. With three PLAYER
        ' entries, x = 4 fails and Lastrecord becomes 3.
        Do While x = x
            x = x + 1
            Try
                wstemp = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/LAST_NAME").InnerText.Trim
            Catch exc As Exception
                ' Lastrecord is the count of consecutive PLAYER entries from the first; an entry
                ' without LAST_NAME ends the count there even if more entries follow.
                Lastrecord = x - 1
                Exit Do
            End Try

        Loop

        ' An empty fix file only produces this notice; the player pass is skipped below, but the
        ' roster import still runs.
        If Lastrecord = 0 Then MsgBox("No fixes have been documented for this season.")
        'Set the bar maximum and minimum
        ProgressBar1.Maximum = Lastrecord
        ' With Minimum 0 and Maximum Lastrecord, each Value = x in the loop stays in range.
        ProgressBar1.Minimum = 0

        Me.Cursor = Cursors.WaitCursor

        ' at this point LastRecord contains the number of last record in file and work file size
        If Lastrecord <> 0 Then
            ' Entries are handled in document order, so if two entries carry the same player
            ' number, the later entry's fields are the ones left in the file.
            For x = 1 To Lastrecord
                'Update the progress bar
                ProgressBar1.Value = x

                'Load the player number in the XML file
                PlayerNumRead = Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/PLAYER").InnerText.Trim)

                'No player info is being added for any carry along fields the overall file

                ' now seek if PlayerNumRead is in this file
                If (PlayerNumRead > 0) And (PlayerNumRead <= PlayerBritero2006.PlayerLastRecord) Then
                    ' A number from 1 to PlayerLastRecord already has a record, so it is used as
                    ' it stands.
                    PlayerNumRead = PlayerNumRead
                ElseIf PlayerNumRead > PlayerBritero2006.PlayerLastRecord Then
                    ' For a number past the end of the player file, this loop calls
                    ' CreateNewPlayer until PlayerLastRecord equals that number. It tests only for
                    ' equality. For example, with 544 records and a fix for player 547, records
                    ' are added until the last one is 547.
                    Do
                        CreateNewPlayer()
                    Loop While PlayerBritero2006.PlayerLastRecord <> PlayerNumRead
                    'No player info is being added for any carry along fields the overall file

                Else
                    ' Zero or negative numbers, including a PLAYER value Val cannot read, skip the
                    ' entry without touching the player file or the count.
                    Continue For
                End If

                ' The stored record is read first, so fields the fix does not set keep their
                ' values when it is written back. These include the per-league salaries and
                ' statuses and element 1 of each rating array.
                FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, CLng(PlayerNumRead))

                ' The summary line uses the entry's position in the file, not the player number.
                ' The third entry gives "3. " followed by the first name, a space, the last name
                ' and a line break.
                ResultRecord = (x.ToString + ". " + m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/FIRST_NAME").InnerText.Trim + " " _
                     + m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/LAST_NAME").InnerText.Trim + vbCrLf)
                storyline = storyline + ResultRecord

                ' From here on, each child element read must be present in the PLAYER entry. A
                ' missing one makes SelectSingleNode return Nothing and the InnerText read throw
                ' out of the handler, after the earlier records are already written.
                PlayerBritero2006.Player.FirstName = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/FIRST_NAME").InnerText.Trim
                PlayerBritero2006.Player.LastName = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/LAST_NAME").InnerText.Trim
                ' Up to three positions are kept as the trimmed text of Pos1, Pos2 and Pos3.
                PlayerBritero2006.Player.Position1 = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/Pos1").InnerText.Trim
                PlayerBritero2006.Player.Position2 = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/Pos2").InnerText.Trim
                PlayerBritero2006.Player.Position3 = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/Pos3").InnerText.Trim
                ' Age and injury arrive as text; with Option Strict Off, any conversion to the
                ' record field's type happens implicitly on assignment.
                PlayerBritero2006.Player.Age = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/AGE").InnerText.Trim
                PlayerBritero2006.Player.Injury = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/INJURY").InnerText.Trim

                ' Element 0 of each rating array gets a number through Val, so text that does not
                ' start with a number is stored as 0.
                PlayerBritero2006.Player.RatingA(0) = Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RatA").InnerText.Trim)
                PlayerBritero2006.Player.RatingB(0) = Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RatB").InnerText.Trim)
                PlayerBritero2006.Player.RatingC(0) = Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RatC").InnerText.Trim)
                PlayerBritero2006.Player.RatingD(0) = Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RatD").InnerText.Trim)
                PlayerBritero2006.Player.RatingE(0) = Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RatE").InnerText.Trim)
                PlayerBritero2006.Player.RatingX(0) = Val(m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RatX").InnerText.Trim)

                ' Unlike element 0, elements 2 to 12 take the trimmed text directly, with no Val.
                PlayerBritero2006.Player.RatingA(2) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A2").InnerText.Trim
                PlayerBritero2006.Player.RatingA(3) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A3").InnerText.Trim
                PlayerBritero2006.Player.RatingA(4) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A4").InnerText.Trim
                PlayerBritero2006.Player.RatingA(5) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A5").InnerText.Trim
                PlayerBritero2006.Player.RatingA(6) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A6").InnerText.Trim
                PlayerBritero2006.Player.RatingA(7) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A7").InnerText.Trim
                PlayerBritero2006.Player.RatingA(8) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A8").InnerText.Trim
                PlayerBritero2006.Player.RatingA(9) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A9").InnerText.Trim
                PlayerBritero2006.Player.RatingA(10) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A10").InnerText.Trim
                PlayerBritero2006.Player.RatingA(11) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A11").InnerText.Trim
                PlayerBritero2006.Player.RatingA(12) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/A12").InnerText.Trim

                ' Each rating array follows the same layout: tags B2 to B12 fill elements 2 to 12,
                ' and element 1 is left as read from the file.
                PlayerBritero2006.Player.RatingB(2) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B2").InnerText.Trim
                PlayerBritero2006.Player.RatingB(3) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B3").InnerText.Trim
                PlayerBritero2006.Player.RatingB(4) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B4").InnerText.Trim
                PlayerBritero2006.Player.RatingB(5) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B5").InnerText.Trim
                PlayerBritero2006.Player.RatingB(6) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B6").InnerText.Trim
                PlayerBritero2006.Player.RatingB(7) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B7").InnerText.Trim
                PlayerBritero2006.Player.RatingB(8) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B8").InnerText.Trim
                PlayerBritero2006.Player.RatingB(9) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B9").InnerText.Trim
                PlayerBritero2006.Player.RatingB(10) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B10").InnerText.Trim
                PlayerBritero2006.Player.RatingB(11) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B11").InnerText.Trim
                PlayerBritero2006.Player.RatingB(12) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/B12").InnerText.Trim

                PlayerBritero2006.Player.RatingC(2) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C2").InnerText.Trim
                PlayerBritero2006.Player.RatingC(3) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C3").InnerText.Trim
                PlayerBritero2006.Player.RatingC(4) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C4").InnerText.Trim
                PlayerBritero2006.Player.RatingC(5) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C5").InnerText.Trim
                PlayerBritero2006.Player.RatingC(6) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C6").InnerText.Trim
                PlayerBritero2006.Player.RatingC(7) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C7").InnerText.Trim
                PlayerBritero2006.Player.RatingC(8) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C8").InnerText.Trim
                PlayerBritero2006.Player.RatingC(9) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C9").InnerText.Trim
                PlayerBritero2006.Player.RatingC(10) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C10").InnerText.Trim
                PlayerBritero2006.Player.RatingC(11) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C11").InnerText.Trim
                PlayerBritero2006.Player.RatingC(12) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/C12").InnerText.Trim

                PlayerBritero2006.Player.RatingD(2) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D2").InnerText.Trim
                PlayerBritero2006.Player.RatingD(3) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D3").InnerText.Trim
                PlayerBritero2006.Player.RatingD(4) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D4").InnerText.Trim
                PlayerBritero2006.Player.RatingD(5) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D5").InnerText.Trim
                PlayerBritero2006.Player.RatingD(6) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D6").InnerText.Trim
                PlayerBritero2006.Player.RatingD(7) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D7").InnerText.Trim
                PlayerBritero2006.Player.RatingD(8) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D8").InnerText.Trim
                PlayerBritero2006.Player.RatingD(9) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D9").InnerText.Trim
                PlayerBritero2006.Player.RatingD(10) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D10").InnerText.Trim
                PlayerBritero2006.Player.RatingD(11) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D11").InnerText.Trim
                PlayerBritero2006.Player.RatingD(12) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/D12").InnerText.Trim

                PlayerBritero2006.Player.RatingE(2) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E2").InnerText.Trim
                PlayerBritero2006.Player.RatingE(3) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E3").InnerText.Trim
                PlayerBritero2006.Player.RatingE(4) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E4").InnerText.Trim
                PlayerBritero2006.Player.RatingE(5) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E5").InnerText.Trim
                PlayerBritero2006.Player.RatingE(6) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E6").InnerText.Trim
                PlayerBritero2006.Player.RatingE(7) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E7").InnerText.Trim
                PlayerBritero2006.Player.RatingE(8) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E8").InnerText.Trim
                PlayerBritero2006.Player.RatingE(9) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E9").InnerText.Trim
                PlayerBritero2006.Player.RatingE(10) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E10").InnerText.Trim
                PlayerBritero2006.Player.RatingE(11) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E11").InnerText.Trim
                PlayerBritero2006.Player.RatingE(12) = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/E12").InnerText.Trim

                'So the entire player file has to be recorded, there is no using overall ratings
                PlayerBritero2006.Player.KRRating = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/KRRATING").InnerText.Trim
                ' The return, coverage and letter fields are copied as trimmed text from tags of
                ' matching names.
                PlayerBritero2006.Player.KRLetter = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/KRLETTER").InnerText.Trim
                PlayerBritero2006.Player.KRLong = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/KRLONG").InnerText.Trim
                PlayerBritero2006.Player.PRRating = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/PRRATING").InnerText.Trim
                PlayerBritero2006.Player.PRLetter = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/PRLETTER").InnerText.Trim
                PlayerBritero2006.Player.PRLong = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/PRLONG").InnerText.Trim
                PlayerBritero2006.Player.PRFairCatch = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/PRFAIRCATCH").InnerText.Trim
                PlayerBritero2006.Player.KCRating = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/KCRATING").InnerText.Trim
                PlayerBritero2006.Player.KCLetter = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/KCLETTER").InnerText.Trim
                PlayerBritero2006.Player.PCRating = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/PCRATING").InnerText.Trim
                PlayerBritero2006.Player.PCLetter = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/PCLETTER").InnerText.Trim
                PlayerBritero2006.Player.RetLetter = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RETLETTER").InnerText.Trim
                PlayerBritero2006.Player.RetLong = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RETLONG").InnerText.Trim
                PlayerBritero2006.Player.Audible = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/AUDIBLE").InnerText.Trim
                PlayerBritero2006.Player.Interception = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/INTERCEPTION").InnerText.Trim
                PlayerBritero2006.Player.Fatigue = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/FATIGUE").InnerText.Trim
                PlayerBritero2006.Player.CodeNumber = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/CODENUMBER").InnerText.Trim
                PlayerBritero2006.Player.Nickname = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/NICKNAME").InnerText.Trim
                PlayerBritero2006.Player.Speed = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/SPEED").InnerText.Trim
                PlayerBritero2006.Player.Adjective = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/ADJECTIVE").InnerText.Trim
                PlayerBritero2006.Player.NFLTeam = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/NFLTEAM").InnerText.Trim
                PlayerBritero2006.Player.RunFrequency = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RUNFREQ").InnerText.Trim
                ' PassFrequency is read from the RECFREQ tag, so a fix file must use RECFREQ for
                ' that value.
                PlayerBritero2006.Player.PassFrequency = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/RECFREQ").InnerText.Trim
                PlayerBritero2006.Player.Fumble = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/FUMBLE").InnerText.Trim
                PlayerBritero2006.Player.LongFreq = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/LONGFREQ").InnerText.Trim
                PlayerBritero2006.Player.CardLink = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/CARDLINK").InnerText.Trim
                PlayerBritero2006.Player.Draft = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/DRAFT").InnerText.Trim
                PlayerBritero2006.Player.Mudder = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/MUDDER").InnerText.Trim
                PlayerBritero2006.Player.Uniform = m_XMLDocumentPlayer.SelectSingleNode("/FIXFILE/PLAYER[" & x & "]/UNIFORM").InnerText.Trim

                ' The record is written back at the same number it was read from, PlayerNumRead,
                ' so the fix replaces the player in place.
                FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, CLng(PlayerNumRead))
                FixesImported = FixesImported + 1

            Next x
        End If

        ' Clears the bar between the two imports; its maximum is set again before each later pass.
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default

        'Load the roster/platoon file
        'First set up the XMLdocument object retrieval from the webpage

        'Concatenate the web address
        URLFilename = "XMLLeagueFix" & LeagueBritero.League.Season.Trim & LeagueBritero.League.LeagueName.Trim & ".XML"
        URLFilename = "http://" & LeagueBritero.League.WebAddress.Trim & "/" & URLFilename

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Lets the form repaint and show the wait cursor before the blocking download.
            Application.DoEvents()
            m_XMLDocument.XmlResolver = Nothing
            m_XMLDocument.Load(URLFilename)
        Catch exc As Exception
            ' A blank web address, a missing or malformed file and an offline machine all end up
            ' here. The player fixes written above stay in place.
            MsgBox("There was a problem loading the roster/platoon file.  Either it does not exist, is corrupt, you haven't specified a download site (see opening screen), or you are working offline.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        'The PlayerNumbers available for the files vary above 544, so the first thing that has to be done is
        'check the highest player number in the file and consider that as to whether a new player has to be created

        FileGet(LeagueBritero.LeagueNum, LeagueBritero.League, LeagueBritero.LeagueCurrentRecord)

        ' After the current league record is reread from its file, LEAGUENUMBER in the XML must
        ' equal that record's number. A file made for another league slot is refused.
        If LeagueBritero.LeagueCurrentRecord <> Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/LEAGUENUMBER").InnerText.Trim) Then
            MsgBox("This web file was not created for this league.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The roster file's LEAGUEYEAR must match the working season too; this check runs after
        ' the player fixes have already been saved.
        If LeagueBritero.League.Season <> Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/LEAGUEYEAR").InnerText.Trim) Then
            MsgBox("This web file was not created for this season.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'sort out the newest players
        For x = 1 To 56
            ' Scans all 56 TEAMDATA entries and 100 PLAYERNUMBER slots in each, keeping the
            ' largest number. The file must hold each of these 5600 nodes, or the InnerText read
            ' throws.
            For y = 1 To 100
                If Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & x & "]/PLAYERS/PLAYERNUMBER[" & y & "]").InnerText.Trim) > LastPlayerNumber Then
                    LastPlayerNumber = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & x & "]/PLAYERS/PLAYERNUMBER[" & y & "]").InnerText.Trim)
                End If
            Next y
        Next x

        'make sure the player file holds all the players
        If LastPlayerNumber > PlayerBritero2006.PlayerLastRecord Then
            ' This import never creates player records, so roster numbers past the end of the
            ' player file are refused here. Nothing in the league, team or player files has been
            ' changed by the roster import yet.
            MsgBox("The player count for the web update and the player file do not match.  Please update your player file from the Player Editor.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'assign the NFL team names
        LeagueBritero.League.Team0Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[1]/TEAMNAME").InnerText.Trim
        ' Team names are offset by one: TeamNName takes TEAMDATA[N+1], so Team0Name holds the
        ' first team and Team55Name the 56th.
        LeagueBritero.League.Team1Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[2]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team2Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[3]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team3Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[4]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team4Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[5]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team5Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[6]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team6Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[7]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team7Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[8]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team8Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[9]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team9Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[10]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team10Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[11]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team11Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[12]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team12Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[13]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team13Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[14]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team14Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[15]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team15Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[16]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team16Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[17]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team17Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[18]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team18Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[19]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team19Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[20]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team20Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[21]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team21Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[22]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team22Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[23]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team23Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[24]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team24Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[25]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team25Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[26]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team26Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[27]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team27Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[28]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team28Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[29]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team29Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[30]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team30Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[31]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team31Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[32]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team32Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[33]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team33Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[34]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team34Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[35]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team35Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[36]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team36Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[37]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team37Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[38]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team38Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[39]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team39Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[40]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team40Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[41]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team41Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[42]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team42Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[43]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team43Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[44]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team44Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[45]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team45Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[46]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team46Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[47]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team47Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[48]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team48Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[49]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team49Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[50]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team50Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[51]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team51Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[52]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team52Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[53]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team53Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[54]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team54Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[55]/TEAMNAME").InnerText.Trim
        LeagueBritero.League.Team55Name = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[56]/TEAMNAME").InnerText.Trim

        ' The stored web address is replaced by the one inside the file, so the next import builds
        ' its URL from that address.
        LeagueBritero.League.WebAddress = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/WEBADDRESS").InnerText.Trim
        ' Saves the team names and web address to the current league record before the per-player
        ' and per-team passes.
        FilePut(LeagueBritero.LeagueNum, LeagueBritero.League, LeagueBritero.LeagueCurrentRecord)

        'Adjust all the players status to ensure that they are included in the roster
        ProgressBar1.Maximum = PlayerBritero2006.PlayerLastRecord
        ' First marks each player record as "A" for the current league. A player absent from all
        ' rosters therefore ends up as "A", and rostered players get their file status in the
        ' later pass. Running the two passes in the other order would overwrite the roster
        ' statuses.
        For x = 1 To PlayerBritero2006.PlayerLastRecord
            'Keep the program running
            Application.DoEvents()

            ProgressBar1.Value = x
            FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, x)
            ' Only league records 1 to 5 have their own status field; for any other record number,
            ' the player record is written back unchanged.
            Select Case LeagueBritero.LeagueCurrentRecord
                Case 1
                    PlayerBritero2006.Player.League1Status = "A"
                Case 2
                    PlayerBritero2006.Player.League2Status = "A"
                Case 3
                    PlayerBritero2006.Player.League3Status = "A"
                Case 4
                    PlayerBritero2006.Player.League4Status = "A"
                Case 5
                    PlayerBritero2006.Player.League5Status = "A"
            End Select
            FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, x)
        Next

        'Go through the rosters
        ProgressBar1.Maximum = 56
        ' Team record y is rebuilt from TEAMDATA[y], so the order in the XML decides which team
        ' goes into which record, 1 to 56.
        For y = 1 To 56
            'Keep the program running
            Application.DoEvents()

            ProgressBar1.Value = y

            'Load the values
            FileGet(TeamBritero.TeamNum, TeamBritero.Team, y)

            ' The team record was read first, so fields not supplied by the XML keep their stored
            ' values.
            TeamBritero.Team.TeamName = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/TEAMNAME").InnerText.Trim
            TeamBritero.Team.TeamInitials = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/TEAMINITIALS").InnerText.Trim
            TeamBritero.Team.Helmet = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/HELMET").InnerText.Trim
            TeamBritero.Team.NewKolor = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/KOLOR").InnerText.Trim
            TeamBritero.Team.NewKolor2 = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/KOLOR2").InnerText.Trim
            ' Weather, turf, stadium and coach values are copied as trimmed text for each team.
            TeamBritero.Team.Hot = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/HOT").InnerText.Trim
            TeamBritero.Team.Cold = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/COLD").InnerText.Trim
            TeamBritero.Team.Wind = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/WIND").InnerText.Trim
            TeamBritero.Team.Precipitation = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PRECIPITATION").InnerText.Trim
            TeamBritero.Team.Turf = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/TURF").InnerText.Trim
            TeamBritero.Team.Stadium = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/STADIUM").InnerText.Trim
            TeamBritero.Team.Coach = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/COACH").InnerText.Trim
            ' The stored initial offense is one less than the file's value, and the initial
            ' defense is six less. A file value of 1 becomes 0 for offense, and 8 becomes 2 for
            ' defense.
            TeamBritero.Team.InitialOffense = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/INITIALOFFENSE").InnerText.Trim) - 1
            TeamBritero.Team.InitialDefense = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/INITIALDEFENSE").InnerText.Trim) - 6

            ' Players is filled at indices 1 to 100 from PLAYERNUMBER[1] to [100]. A 0 entry is an
            ' empty slot: it is stored as 0 and no player record is touched.
            For x = 1 To 100
                'Assign the player numbers into the team
                TeamBritero.Team.Players(x) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLAYERS/PLAYERNUMBER[" & x & "]").InnerText.Trim)

                'Update the player salaries after loading the player
                If TeamBritero.Team.Players(x) <> 0 Then
                    'Load the player file
                    FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(x))

                    'Check the league - works because league 1 = 1, etc.
                    'This code replaces the salaries, status, etc. for every player
                    'IMPORTANT - no extra players records are created if there no entries - must exist already
                    Select Case LeagueBritero.LeagueCurrentRecord
                        ' The league record number picks which salary and status pair is written.
                        ' SALARY[x] and STATUS[x] must line up with PLAYERNUMBER[x] on the same
                        ' team. If a player number appears on two teams, the later team's values
                        ' are the ones kept.
                        Case 1
                            PlayerBritero2006.Player.Salary1 = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/SALARIES/SALARY[" & x & "]").InnerText.Trim)
                            PlayerBritero2006.Player.League1Status = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLAYERSTATUS/STATUS[" & x & "]").InnerText.Trim
                        Case 2
                            PlayerBritero2006.Player.Salary2 = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/SALARIES/SALARY[" & x & "]").InnerText.Trim)
                            PlayerBritero2006.Player.League2Status = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLAYERSTATUS/STATUS[" & x & "]").InnerText.Trim
                        Case 3
                            PlayerBritero2006.Player.Salary3 = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/SALARIES/SALARY[" & x & "]").InnerText.Trim)
                            PlayerBritero2006.Player.League3Status = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLAYERSTATUS/STATUS[" & x & "]").InnerText.Trim
                        Case 4
                            PlayerBritero2006.Player.Salary4 = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/SALARIES/SALARY[" & x & "]").InnerText.Trim)
                            PlayerBritero2006.Player.League4Status = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLAYERSTATUS/STATUS[" & x & "]").InnerText.Trim
                        Case 5
                            PlayerBritero2006.Player.Salary5 = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/SALARIES/SALARY[" & x & "]").InnerText.Trim)
                            PlayerBritero2006.Player.League5Status = m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLAYERSTATUS/STATUS[" & x & "]").InnerText.Trim
                    End Select
                    ' Saved back at the player's own record number, the same one read above.
                    FilePut(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(x))
                End If
            Next x

            'Load the platoons
            For x = 1 To 11
                ' The platoon arrays are zero-based while XML positions start at 1, so PLATOON[1]
                ' goes to element 0 and PLATOON[11] to element 10. The 18 PLATOONS groups map in a
                ' fixed order. Groups 1 to 5 are offense packages and 6 to 10 defense. Then come
                ' kick-off return, punt return, kick-off, punt and field goal, followed by
                ' offense, defense and special backups.
                TeamBritero.Team.OPackage1(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[1]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.OPackage2(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[2]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.OPackage3(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[3]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.OPackage4(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[4]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.OPackage5(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[5]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.DPackage1(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[6]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.DPackage2(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[7]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.DPackage3(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[8]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.DPackage4(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[9]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.DPackage5(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[10]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.KORetPackage(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[11]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.PTRetPackage(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[12]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.KOPackage(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[13]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.PTPackage(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[14]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.FieldGoal(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[15]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.OBackups(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[16]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.DBackups(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[17]/PLATOON[" & x & "]").InnerText.Trim)
                TeamBritero.Team.SBackups(x - 1) = Val(m_XMLDocument.SelectSingleNode("/LEAGUEDATA/TEAMDATA[" & y & "]/PLATOONS[18]/PLATOON[" & x & "]").InnerText.Trim)
            Next x

            ' Writes the rebuilt team at record y, the same number it was read from.
            FilePut(TeamBritero.TeamNum, TeamBritero.Team, y)
        Next y
        ' Redisplays the team the form currently points at, so the screen shows the imported data.
        ShowTeam(TeamBritero.TeamCurrentRecord)
        ' The count covers only records written in the player-fix pass, not roster or platoon
        ' changes.
        MsgBox(FixesImported.ToString + " player fixes imported.  List has been copied to clipboard.")
        ' storyline holds one line per written fix; with no fixes, it is just the leading space.
        Clipboard.SetText(storyline)
        MsgBox("The program has updated the platoons and rosters.")
        Me.Cursor = Cursors.Default
        ' Resets the bar so the next import starts from zero.
        ProgressBar1.Value = 0
    End Sub

End Class
