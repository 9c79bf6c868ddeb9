' Imports player data from CSV files into the form, either by fixed column positions or by a
' header row that names the columns. OpenCSVUniversal reads each record's fields into the list
' boxes and builds a padded summary line for each record, using InjuryRating and Capitalize.
' OpenCSVUniversal2, which the menu item runs, counts the columns from the first line and builds
' lookup keys from the player records file. It then maps the header labels to stat numbers,
' collects each row's name, calls NameSetup and flags team stats. Both routines need a nonzero
' season and game count, and both share SSFile, SSNum and the stat arrays with the rest of the
' class.
Partial Public Class frmNameImporter
    Inherits System.Windows.Forms.Form


    Sub OpenCSVUniversal()


        Dim x As String
        Dim Column As Short
        Dim LastName As String
        Dim FirstName As String
        Dim NFLText As String
        Dim Position As String
        Dim Pos2 As String
        Dim BirthYear As String
        Dim Uni As String
        Dim Records As Short
        ' Stats is indexed 1 to 100 by CSV column; element 0 is cleared but never read.
        Dim Stats(100) As String

        ' The season is used to work out ages and the game count selects the InjuryRating scale,
        ' so both must be nonzero numbers.
        If Val(txtSeason.Text) = 0 Then
            MsgBox("Input the season into the season text box.")
            Exit Sub
        End If

        If Val(txtGames.Text) = 0 Then
            MsgBox("Input the number of games into the games text box.")
            Exit Sub
        End If

        OpenFileDialog1.InitialDirectory = FilePath
        OpenFileDialog1.Title = "Open Comma Delimitted Text File"
        OpenFileDialog1.Filter = "Comma Delimitted Files|*.CSV"
        ' A file name still equal to this "*.CSV" pattern after the dialog means no file was
        ' picked, and the check below exits on it.
        OpenFileDialog1.FileName = "*.CSV"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SSFile = OpenFileDialog1.FileName
            If SSFile = "*.APC" Or SSFile = "" Or SSFile = Nothing Then Exit Sub

            SSFile = OpenFileDialog1.FileName

            If SSFile = "" Or SSFile = "*.CSV" Then Exit Sub

            ' FreeFile gives an unused file number, kept in the shared SSNum so that Finally
            ' closes the same file.
            SSNum = FreeFile()

            Try
                FileOpen(SSNum, SSFile, OpenMode.Input)
            Catch
                MsgBox("Could not open file.")
                Exit Sub
            End Try

            Try
            LastName = ""
            FirstName = ""
            Position = ""
            Pos2 = ""
            NFLText = ""
            BirthYear = ""
            Uni = ""
            x = ""
            Column = 0

            Do Until Column > 100
                Stats(Column) = ""
                Column += 1
            Loop

            Records = 0

            ' Each record is the next 100 comma-separated fields read by Input, so rows need 100
            ' columns to stay aligned. If the file ends partway through a record, Input fails,
            ' Finally still closes the file and the error passes to the caller.
            Do Until EOF(SSNum)

                Records += 1
                Column = 1

                Do Until Column > 100
                    Input(SSNum, Stats(Column))
                    Column += 1
                Loop


                ' Columns used: 1 last name, 2 first name, 4 NFL team, 5 birth date, 6 and 7
                ' positions, 8 games played, 10 uniform.
                If ChkUniform.Checked = True Then
                    Uni = Stats(10)
                    List6.Items.Add(Uni)
                End If

                If chkLastName.Checked = True Then
                    LastName = Stats(1)
                    LastName = Capitalize(LastName, 1)
                    List4.Items.Add(LastName)
                End If

                If chkFirstName.Checked = True Then
                    FirstName = Stats(2)
                    FirstName = Capitalize(FirstName, 1)
                    List2.Items.Add(FirstName)
                End If

                If chkPosition.Checked = True Then
                    Position = Stats(6)
                    Position = UCase(Position)
                    ' Linebacker, back and safety variants collapse to LB, RB and S. For example,
                    ' "olb" becomes "OLB" and then "LB". Other codes pass through upper-cased but
                    ' untrimmed.
                    Select Case Trim(Position)
                        Case "MLB", "OLB"
                            Position = "LB"
                        Case "FB", "HB"
                            Position = "RB"
                        Case "SS", "FS"
                            Position = "S"
                    End Select
                    List3.Items.Add(Position)
                    Pos2 = Stats(7)
                    Pos2 = UCase(Pos2)
                    Select Case Trim(Pos2)
                        Case "MLB", "OLB"
                            Pos2 = "LB"
                        Case "FB", "HB"
                            Pos2 = "RB"
                        Case "SS", "FS"
                            Pos2 = "S"
                    End Select
                    ' An empty second position becomes one space, so the padding below adds four
                    ' more spaces after it.
                    If Pos2 = "" Then
                        Pos2 = " "
                    End If
                    List8.Items.Add(Pos2)
                End If

                If chkBirth.Checked = True Then
                    BirthYear = Stats(5)

                    ' Only the first four characters count as the year, so "1990-05-12" gives
                    ' 1990, and with season 2018 the age added is 28.
                    If Len(BirthYear) > 4 Then
                        BirthYear = Mid(BirthYear, 1, 4)
                    End If

                    List7.Items.Add(Val(txtSeason.Text) - Val(BirthYear))
                End If

                If chkNFL.Checked = True Then
                    NFLText = Stats(4)
                    List5.Items.Add(NFLText)
                End If

                If chkInjury.Checked = True Then
                    ' Games played go through Val, so a blank or non-numeric cell becomes 0 and
                    ' rates "-7".
                    x = InjuryRating(CShort(Val(Stats(8))))
                    List9.Items.Add(x)
                End If


                ' The columns are fixed-width: uniform 4, last name 16, first name 16, each
                ' position 5 and team 5. A longer value gets no padding. Fields whose
                ' box is unchecked stay "" because they are set only once, before the loop.
                List1.Items.Add(Uni & Space(Math.Max(0, 4 - Len(Uni))) & LastName & Space(Math.Max(0, 16 - Len(LastName))) & FirstName & Space(Math.Max(0, 16 - Len(FirstName))) & Position & Space(Math.Max(0, 5 - Len(Position))) & Pos2 & Space(Math.Max(0, 5 - Len(Pos2))) & NFLText & Space(Math.Max(0, 5 - Len(NFLText))) & Str(Val(txtSeason.Text) - Val(BirthYear)) & Space(8 - Len(BirthYear)) & x)

            Loop

            Finally
                FileClose(SSNum)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Reads a CSV whose first row names its columns. The header fixes the column count,
    ''' FindStatsNumberValue maps each label to a stat number, and the name columns of each row are
    ''' collected for NameSetup.
    ''' </summary>
    Sub OpenCSVUniversal2()

        Dim Count As Short = 0
        Dim x As Short
        Dim Stat As Object
        Dim x1 As Object
        Dim x2 As String
        Dim fso As Object
        Dim StatName As String
        Dim myFields(300) As String

        If Val(txtSeason.Text) = 0 Then
            MsgBox("Input the season into the season text box.")
            Exit Sub
        End If

        If Val(txtGames.Text) = 0 Then
            MsgBox("Input the number of games into the games text box.")
            txtGames.Focus()
            Exit Sub
        End If

        OpenFileDialog1.InitialDirectory = FilePath
        OpenFileDialog1.Title = "Open Comma Delimitted Text File"
        OpenFileDialog1.Filter = "Comma Delimitted Files|*.CSV"
        OpenFileDialog1.FileName = "*.CSV"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SSFile = OpenFileDialog1.FileName
            If SSFile = "" Or SSFile = "*.CSV" Or SSFile = Nothing Then Exit Sub
            txLblFileName.Text = SSFile
            ' The first line is read separately through the Scripting.FileSystemObject COM object,
            ' and that handle is closed before the file is opened again with FileOpen.
            fso = CreateObject("Scripting.FileSystemObject")

            x1 = fso.OpenTextFile(SSFile, 1)
            x2 = x1.ReadLine
            x1.Close()

            ' Split with a limit of -1 keeps every piece, so the column count is the number of
            ' commas plus one: "Last,First,Team" gives StatsCount 3.
            Stat = Split(x2, ",", -1, CompareMethod.Text)

            For Each StatName In Stat
                Count += 1
            Next

            StatsCount = Count

            SSNum = FreeFile()

            Try
                FileOpen(SSNum, SSFile, OpenMode.Input)
            Catch
                MsgBox("Could not open file.")
                Exit Sub
            End Try

            txtFoundLabels.Clear()
            Records = 0


            ProgressBar1.Maximum = PlayerLastRecord

            ' Builds three uppercase keys for each stored player: name plus team, last name plus
            ' first initial plus team, and the retro ID. For example, "Smith", "John", "NYG" gives
            ' "SMITHJOHNNYG" and "SMITHJNYG". DoEvents keeps the form and progress bar repainting.
            For Count = 1 To PlayerLastRecord
                Application.DoEvents()
                ProgressBar1.Value = Count
                FileGet(PlayerNum, Player, Count)

                PlayerList(Count) = UCase(Player.LastName.Trim) & UCase(Player.FirstName.Trim) & UCase(Player.NFLTeam.Trim)
                PlayerListInitials(Count) = UCase(Player.LastName.Trim) & UCase(Mid(Player.FirstName.Trim, 1, 1)) & UCase(Player.NFLTeam.Trim)
                PlayerRetroList(Count) = UCase(Player.RetroID2018.Trim)

            Next Count

            Records = 0
            txtFoundLabels.Clear()

            ' StatsFound is reset for indices 0 to 300 before the new file is mapped.
            For Count = 0 To 300
                StatsFound(Count) = False
            Next Count

            Try
                Do Until EOF(SSNum)
                    Application.DoEvents()

                    ' Records counts the header row too, so both the total shown and the
                    ' corrupt-line number include it.
                    Records += 1

                    ' Each record takes StatsCount fields. Only the first record, the header row,
                    ' sets StatsNumber, and later rows are read against that mapping.
                    For Count = 1 To StatsCount
                        Input(SSNum, myFields(Count))
                        If Records = 1 Then
                            StatsNumber(Count) = FindStatsNumberValue(myFields(Count))
                        End If
                    Next
                    ' The row's last and first name, made unique by NameSetup, identify a player
                    ' that the import adds.
                    TempNames(Records) = ""
                    For Count = 1 To StatsCount
                        If StatsNumber(Count) = 1 Or StatsNumber(Count) = 2 Then TempNames(Records) &= myFields(Count).Trim
                    Next
                Loop
                ' NameSetup runs only after every row reads without error; a failed Input skips it
                ' and reports the record reached.
                NameSetup()

            Catch
                MsgBox("File is corrupt on line " & Records.ToString & ".")
            End Try

            ' Any mapped column with a stat number from 129 to 173 sets TeamStatsFound. It is
            ' cleared first for each file.
            TeamStatsFound = False
            For x = 1 To StatsCount
                If StatsNumber(x) >= 129 And StatsNumber(x) <= 173 Then
                    TeamStatsFound = True
                    Exit For
                End If
            Next x

            txtFoundLabels.Text = txtFoundLabels.Text & "Total Records: " & Records.ToString & " Total Stats per Record: " & StatsCount.ToString

            ' The file is closed after the Catch as well, so a corrupt file still releases SSNum.
            FileClose(SSNum)

        End If
    End Sub

    ''' <summary>
    ''' Converts games played into a rating string on a scale chosen by the games box. The entry
    ''' "14" uses the 14-game table and any other entry uses the 16-game table.
    ''' </summary>
    Function InjuryRating(ByVal x As Short) As String

        Select Case (txtGames.Text.Trim)

            Case "14"

                ' At 14 games the rating is +5, and each game fewer lowers it by one down to -4 at
                ' 5. Values 2 to 4 give -5, 1 gives -6 and 0 gives -7. Above 14 nothing matches
                ' and the function returns Nothing.
                Select Case x
                    Case 14
                        InjuryRating = "+5"
                    Case 13
                        InjuryRating = "+4"
                    Case 12
                        InjuryRating = "+3"
                    Case 11
                        InjuryRating = "+2"
                    Case 10
                        InjuryRating = "+1"
                    Case 9
                        InjuryRating = "+0"
                    Case 8
                        InjuryRating = "-1"
                    Case 7
                        InjuryRating = "-2"
                    Case 6
                        InjuryRating = "-3"
                    Case 5
                        InjuryRating = "-4"
                    Case 1
                        InjuryRating = "-6"
                    Case 0
                        InjuryRating = "-7"
                    Case Is <= 4
                        InjuryRating = "-5"
                End Select

            Case Else

                ' Order matters here. Case 0 comes before "Is <= 2", so 0 gives -7, 1 and 2 give
                ' -6, and 3 to 6 give -5. From 7 at -4 the rating rises to +5 at 16; for example,
                ' 12 games rates "+1". Above 16 the function returns Nothing.
                Select Case x
                    Case 0
                        InjuryRating = "-7"
                    Case Is <= 2
                        InjuryRating = "-6"
                    Case Is <= 6
                        InjuryRating = "-5"
                    Case 16
                        InjuryRating = "+5"
                    Case 15
                        InjuryRating = "+4"
                    Case 14
                        InjuryRating = "+3"
                    Case 13
                        InjuryRating = "+2"
                    Case 12
                        InjuryRating = "+1"
                    Case 11
                        InjuryRating = "+0"
                    Case 10
                        InjuryRating = "-1"
                    Case 9
                        InjuryRating = "-2"
                    Case 8
                        InjuryRating = "-3"
                    Case 7
                        InjuryRating = "-4"
                End Select

        End Select


    End Function


    ''' <summary>
    ''' The menu item runs the header-mapped import, not the fixed-column OpenCSVUniversal.
    ''' </summary>
    Private Sub mnuOpenCSVUniversal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenCSVUniversal.Click
        OpenCSVUniversal2()
    End Sub

    ''' <summary>
    ''' When y is 1, the first letter is capitalized, and for names that then start with "Mc" the
    ''' third letter is too, so "mcdonald" becomes "McDonald". When y is 2, the whole string is
    ''' upper-cased. An empty string or any other y returns Nothing.
    ''' </summary>
    Private Function Capitalize(ByVal x As String, ByVal y As Short) As String

        If Len(x) > 0 Then
            If y = 1 Then
                Capitalize = UCase(Mid(x, 1, 1)) & Mid(x, 2, Len(x))
                If Mid(Capitalize, 1, 2) = "Mc" Then
                    Capitalize = "Mc" & UCase(Mid(x, 3, 1)) & Mid(x, 4, Len(x))
                End If
            ElseIf y = 2 Then
                Capitalize = UCase(x)
            End If
        End If

    End Function
End Class
