Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the team's formations, backups and special-teams units to a text file. It sets up the
    ''' arrays once per section, then formats and writes that section before building the next, so
    ''' every array is overwritten section by section.
    ''' </summary>
    Private Sub mnuTextPlatoonsPositions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextPlatoonsPositions.Click
        Dim Ty As Short
        Dim Str1, Str2, Str3, Str4 As String
        Dim P1(10), P2(10), P3(10), P4(10) As Integer
        Dim N1(10), N2(10), N3(10) As String
        Dim TxtFile As Integer
        Dim F1(10), F2(10), F3(10), F4(10) As String
        Dim St As String
        Dim ASC As Short
        Dim DV As String = Mid(FilePath, Len(FilePath) - 2, 2)
        If TxtFile <> 0 Then FileClose(TxtFile)
        TxtFile = FreeFile()
        Dim cDefs(10) As String
        ' The default name joins FilePath, "PLAT", the league record number and the trimmed
        ' initials; league record 3 with initials "DAL" gives FilePath & "PLAT3DAL.TXT". The
        ' initials are those in Team before the reload below.
        Dim OutFileName As String = FilePath & "PLAT" & LTrim(LeagueCurrentRecord) & Trim(Team.TeamInitials) & ".TXT"
        SaveFileDialog1.Filter = "Text File|*.TXT"
        SaveFileDialog1.FileName = OutFileName
        ' Cancelling leaves before any file is opened, so nothing is written.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        OutFileName = SaveFileDialog1.FileName
        FileOpen(TxtFile, OutFileName, OpenMode.Output, OpenAccess.Write)
        ' Reloads the current team so every package slot read below comes from the stored record.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        ' These labels are used only in section 5, where F1(n) ends kickoff-return row n under the
        ' "d12 , 4-3" heading. InitialDefense 0 picks this set, any other value the Else set.
        If Team.InitialDefense = 0 Then
            cDefs(1) = "#1 odd" : cDefs(2) = "#1 odd" : cDefs(3) = "#3 odd"
            FileGet(PlayerNum, Player, Team.DPackage1(3))
            ' Each check reads one defensive slot into the shared Player record and swaps one
            ' default label when Val of its first B rating exceeds 3; a rating of "4" changes
            ' cDefs(1), while "3" keeps "#1 odd".
            If Val(Player.RatingB(0)) > 3 Then cDefs(1) = "#9 odd"
            FileGet(PlayerNum, Player, Team.DPackage1(4))
            If Val(Player.RatingB(0)) > 3 Then cDefs(2) = "#5 odd"
            FileGet(PlayerNum, Player, Team.DPackage1(6))
            If Val(Player.RatingB(0)) > 3 Then cDefs(3) = "#4 odd"
            F1(0) = ",, 10 , " & cDefs(1) : F1(1) = ",, 11 , " & cDefs(2) : F1(2) = ",, 12 , " & cDefs(3) : F1(3) = " ,,, Short"
            F1(4) = ",, 10 , #1" : F1(5) = ",, 11 , #2" : F1(6) = ",, 12 , #3" : F1(7) = " ,,, Long"
            F1(8) = ",, 10 , #1" : F1(9) = ",, 11 , #4" : F1(10) = ",, 12 , #3"
        Else
            ' Same scheme as above, but the checks read slots 4, 5 and 6 and give different
            ' replacement labels.
            cDefs(1) = "#1 odd" : cDefs(2) = "#1 odd" : cDefs(3) = "#7 odd"
            FileGet(PlayerNum, Player, Team.DPackage1(4))
            If Val(Player.RatingB(0)) > 3 Then cDefs(1) = "#5 even"
            FileGet(PlayerNum, Player, Team.DPackage1(5))
            If Val(Player.RatingB(0)) > 3 Then cDefs(2) = "#2 even"
            FileGet(PlayerNum, Player, Team.DPackage1(6))
            If Val(Player.RatingB(0)) > 3 Then cDefs(3) = "#6 even"
            F1(0) = ",, 10 , " & cDefs(1) : F1(1) = ",, 11 , " & cDefs(2) : F1(2) = ",, 12 , " & cDefs(3) : F1(3) = " ,,, Short"
            F1(4) = ",, 10 , #1" : F1(5) = ",, 11 , #2" : F1(6) = ",, 12 , #3" : F1(7) = " ,,, Long"
            F1(8) = ",, 10 , #1" : F1(9) = ",, 11 , #4" : F1(10) = ",, 12 , #3"
        End If
        ' Sections in order: base offenses with punt, further offenses with punt return, base
        ' defenses with special backups, nickel/dime with field goal, then kickoff and kickoff
        ' return.
        For Ty = 1 To 5
            Select Case Ty
                Case 1
                    ' Each pass copies one of the eleven slot numbers 0 to 10; the label
                    ' assignments give the same values on every pass.
                    For ASC = 0 To 10
                        ' An asterisk marks the formation named by the team's initial offense or
                        ' defense setting (offense 0, 4 or 1; defense 0 or 1).
                        Str1 = "Pro Set" : If Team.InitialOffense = 0 Then Str1 = "*Pro Set"
                        Str2 = "2-TE" : Str3 = "Long" : Str4 = "Punt"
                        P1(ASC) = Team.OPackage1(ASC)
                        N1(0) = "QB" : N1(1) = "SE" : N1(2) = "FL" : N1(3) = "TE" : N1(4) = "FB" : N1(5) = "HB" : N1(6) = "LT" : N1(7) = "LG" : N1(8) = "C " : N1(9) = "RG" : N1(10) = "RT"
                        P2(ASC) = Team.OPackage2(ASC)
                        N2(0) = "QB" : N2(1) = "T2" : N2(2) = "FL" : N2(3) = "T1" : N2(4) = "FB" : N2(5) = "HB" : N2(6) = "LT" : N2(7) = "LG" : N2(8) = "C " : N2(9) = "RG" : N2(10) = "RT"
                        P3(ASC) = Team.OPackage3(ASC)
                        N3(0) = "QB" : N3(1) = "SE" : N3(2) = "F1" : N3(3) = "TE" : N3(4) = "F2" : N3(5) = "HB" : N3(6) = "LT" : N3(7) = "LG" : N3(8) = "C " : N3(9) = "RG" : N3(10) = "RT"
                        P4(ASC) = Team.PTPackage(ASC)
                        F2(0) = "1-4   LW" : F2(1) = "5     LE" : F2(2) = "6     LT" : F2(3) = "7     LG" : F2(4) = "8     C " : F2(5) = "9     RG" : F2(6) = "10    RT"
                        F2(7) = "11    RE" : F2(8) = "12-15 RW" : F2(9) = "16-19 UP" : F2(10) = "20    P "
                    Next ASC
                Case 2
                    For ASC = 0 To 10
                        Str1 = "4-WR" : If Team.InitialOffense = 4 Then Str1 = "*4-WR"
                        Str2 = "Ace" : If Team.InitialOffense = 1 Then Str2 = "*Ace"
                        Str3 = "Off Subs" : Str4 = "Punt Ret"
                        P1(ASC) = Team.OPackage4(ASC)
                        N1(0) = "QB" : N1(1) = "S1" : N1(2) = "F1" : N1(3) = "S2" : N1(4) = "F2" : N1(5) = "HB" : N1(6) = "LT" : N1(7) = "LG" : N1(8) = "C " : N1(9) = "RG" : N1(10) = "RT"
                        P2(ASC) = Team.OPackage5(ASC)
                        N2(0) = "QB" : N2(1) = "SE" : N2(2) = "F1" : N2(3) = "TE" : N2(4) = "F2" : N2(5) = "HB" : N2(6) = "LT" : N2(7) = "LG" : N2(8) = "C " : N2(9) = "RG" : N2(10) = "RT"
                        P3(ASC) = Team.OBackups(ASC)
                        N3(0) = "OL" : N3(1) = "OL" : N3(2) = "OL" : N3(3) = "QB" : N3(4) = "RB" : N3(5) = "RB" : N3(6) = "RB" : N3(7) = "WR" : N3(8) = "WR" : N3(9) = "WR" : N3(10) = "TE"
                        P4(ASC) = Team.PTRetPackage(ASC)
                        ' In this section's fourth column, slots 9 and 10 are the returners, which
                        ' later get return length and fair-catch text.
                        F2(0) = "11    LLB" : F2(1) = "10    LDE" : F2(2) = "9     LDT" : F2(3) = "8     MLB" : F2(4) = "7     RDT" : F2(5) = "6     RDE" : F2(6) = "5     RLB"
                        F2(7) = "12-15 LCB" : F2(8) = "1-4   RCB" : F2(9) = "16-19 R1 " : F2(10) = "20    R2 "
                    Next ASC
                Case 3
                    For ASC = 0 To 10
                        Str1 = "3-4" : If Team.InitialDefense = 0 Then Str1 = "*3-4"
                        Str2 = "4-3" : If Team.InitialDefense = 1 Then Str2 = "*4-3"
                        Str3 = "Short" : Str4 = "Spec Subs"
                        P1(ASC) = Team.DPackage1(ASC)
                        N1(0) = "LDE" : N1(1) = "NT " : N1(2) = "RDE" : N1(3) = "LOB" : N1(4) = "LIB" : N1(5) = "RIB" : N1(6) = "ROB" : N1(7) = "LCB" : N1(8) = "RCB" : N1(9) = "SS " : N1(10) = "FS "
                        P2(ASC) = Team.DPackage2(ASC)
                        N2(0) = "LDE" : N2(1) = "LDT" : N2(2) = "RDT" : N2(3) = "RDE" : N2(4) = "LLB" : N2(5) = "MLB" : N2(6) = "RLB" : N2(7) = "LCB" : N2(8) = "RCB" : N2(9) = "SS " : N2(10) = "FS "
                        P3(ASC) = Team.DPackage3(ASC)
                        N3(0) = "LDE" : N3(1) = "LDT" : N3(2) = "NT " : N3(3) = "RDT" : N3(4) = "RDE" : N3(5) = "LLB" : N3(6) = "RLB" : N3(7) = "LCB" : N3(8) = "RCB" : N3(9) = "SS " : N3(10) = "FS "
                        ' Only the first seven special backups get a number label; slots 7 to 10
                        ' keep two-space labels.
                        P4(ASC) = Team.SBackups(ASC)
                        F2(0) = "1 " : F2(1) = "2 " : F2(2) = "3 " : F2(3) = "4 " : F2(4) = "5 " : F2(5) = "6 " : F2(6) = "7 "
                        F2(7) = "  " : F2(8) = "  " : F2(9) = "  " : F2(10) = "  "
                    Next ASC
                Case 4
                    For ASC = 0 To 10
                        Str1 = "Nickel"
                        Str2 = "Dime"
                        Str3 = "Def Subs" : Str4 = "FG"
                        P1(ASC) = Team.DPackage4(ASC)
                        N1(0) = "LDE" : N1(1) = "LDT" : N1(2) = "RDT" : N1(3) = "RDE" : N1(4) = "LLB" : N1(5) = "NB " : N1(6) = "RLB" : N1(7) = "LCB" : N1(8) = "RCB" : N1(9) = "SS " : N1(10) = "FS "
                        P2(ASC) = Team.DPackage5(ASC)
                        N2(0) = "LDE" : N2(1) = "LDT" : N2(2) = "RDT" : N2(3) = "RDE" : N2(4) = "NB " : N2(5) = "MLB" : N2(6) = "DB " : N2(7) = "LCB" : N2(8) = "RCB" : N2(9) = "SS " : N2(10) = "FS "
                        P3(ASC) = Team.DBackups(ASC)
                        N3(0) = "DL " : N3(1) = "DL " : N3(2) = "DL " : N3(3) = "LB " : N3(4) = "LB " : N3(5) = "LB " : N3(6) = "DB " : N3(7) = "DB " : N3(8) = "DB " : N3(9) = "   " : N3(10) = "   "
                        P4(ASC) = Team.FieldGoal(ASC)
                        F2(0) = "LW" : F2(1) = "LE" : F2(2) = "LT" : F2(3) = "LG" : F2(4) = "C " : F2(5) = "RG" : F2(6) = "RT"
                        F2(7) = "RE" : F2(8) = "RW" : F2(9) = "H " : F2(10) = "K "
                    Next ASC
                Case 5
                    For ASC = 0 To 10
                        ' Str4 is empty because section 5 has only three header labels.
                        Str1 = "Kickoff" : Str2 = "KO Ret" : Str3 = "Defenses" : Str4 = ""
                        P1(ASC) = Team.KOPackage(ASC)
                        N1(0) = "LE" : N1(1) = "LW" : N1(2) = "LT" : N1(3) = "LG" : N1(4) = "LS" : N1(5) = "RG" : N1(6) = "RT" : N1(7) = "RW" : N1(8) = "RE" : N1(9) = "RS" : N1(10) = "K "
                        ' F3 prefixes each kickoff row and F4 each return row with fixed
                        ' comma-separated text, so that column is the same for every team.
                        F3(0) = "1-2 , 1-2 , 1-2 ," : F3(1) = "3-4 , 3-4 , 3-4 ," : F3(2) = "5 , 5-6 , 5 ,"
                        F3(3) = "6 , 7-8 , 6 ," : F3(4) = "7-9 , 9 , 7-10 ," : F3(5) = "10 , 10-11 , 11 ,"
                        F3(6) = "11 , 12-13 , 12 ," : F3(7) = "12-13 , 14-15 , 13-14 ," : F3(8) = "14-15 , 16-17 , 15-16 ,"
                        F3(9) = "16-19 , 18 , 17-19 ," : F3(10) = "20 , 19-20 , 20 ,"
                        P2(ASC) = Team.KORetPackage(ASC)
                        N2(0) = "LW" : N2(1) = "FW" : N2(2) = "LT" : N2(3) = "LG" : N2(4) = "C " : N2(5) = "RG" : N2(6) = "RT" : N2(7) = "BW" : N2(8) = "RW" : N2(9) = "R1" : N2(10) = "R2"
                        F4(0) = "14-15 , 16-17 , 15-16," : F4(1) = "12-13 , 9 , 13-14 ," : F4(2) = "11 , 12-13 , 12 ,"
                        F4(3) = "10 , 10-11 , 11 ," : F4(4) = "20 , 19-20 , 20 ," : F4(5) = "6 , 7-8 , 6 ,"
                        F4(6) = "5 , 5-6 , 5 ," : F4(7) = "3-4 , 14-15 , 3-4 ," : F4(8) = "1-2 , 1-2 , 1-2 ,"
                        F4(9) = "16-19 , 18 , 17-19 ," : F4(10) = "7-9 , 3-4 , 7-10 ,"
                        ' Nothing assigned to an Integer is 0, so these two columns are treated as
                        ' empty slots and print as blanks.
                        P3(ASC) = Nothing
                        N3(0) = "  " : N3(1) = "  " : N3(2) = "  " : N3(3) = "  " : N3(4) = "  " : N3(5) = "  " : N3(6) = "  " : N3(7) = "  " : N3(8) = "  " : N3(9) = "   " : N3(10) = "   "
                        P4(ASC) = Nothing
                        F2(0) = "  " : F2(1) = "  " : F2(2) = "  " : F2(3) = "  " : F2(4) = "  " : F2(5) = "  " : F2(6) = "  "
                        F2(7) = "  " : F2(8) = "  " : F2(9) = "  " : F2(10) = "  "
                    Next ASC
            End Select
            ' St is empty at this point, so every section starts with a blank line.
            Txt = St & vbCrLf
            If Ty < 5 Then
                ' Each header label must fit in 24 characters, because Space raises an error when
                ' given a negative count. A longer player cell below is written without padding.
                Txt = Txt & Str1 & Space(24 - Len(Str1)) & Str2 & Space(24 - Len(Str2)) & Str3 & Space(24 - Len(Str3)) & Str4 & vbCrLf
            End If
            ' Section 5 spaces its three headers with fixed runs of 42 and 39 spaces.
            If Ty = 5 Then
                Txt = Txt & Str1 & Space(42) & Str2 & Space(39) & Str3 & vbCrLf
            End If
            If Ty = 5 Then
                Txt = Txt & "Nor , Ons , Sqb , Pos  Player , Rat , , Nor , Ons , Sqb , Pos  Player , Rat , , d12 , 4-3" & vbCrLf
            End If
            For ASC = 0 To 10
                'Assigns Values For Player Info
                If P1(ASC) <> Nothing Then
                    ' Only reached for a nonzero record number, since Nothing compared with an
                    ' Integer is 0. The read replaces the shared Player record, so each column
                    ' must take its fields before the next FileGet.
                    FileGet(PlayerNum, Player, P1(ASC))
                    If Ty = 5 Then
                        ' Kickoff rows are comma-separated and end with the player's kickoff
                        ' rating and letter.
                        Str1 = F3(ASC) & " " & N1(ASC) & " " & Trim(Mid(Player.FirstName, 1, 1)) & "." & Player.LastName & " , "
                        Str1 = Str1 & Player.KCRating & Player.KCLetter & ","
                    Else
                        Str1 = N1(ASC) & " " & Trim(Mid(Player.FirstName, 1, 1)) & "." & Trim(Player.LastName)
                    End If
                Else
                    ' An empty slot becomes 20 spaces, which the padding below widens to 24 in
                    ' sections 1 to 4.
                    Str1 = Space(20)
                End If
                If P2(ASC) <> Nothing Then
                    FileGet(PlayerNum, Player, P2(ASC))
                    If Ty = 5 Then
                        Str2 = F4(ASC) & " " & N2(ASC) & " " & Trim(Mid(Player.FirstName, 1, 1)) & "." & Player.LastName & ","
                        ' Return rows end with that row's defense text prepared from cDefs before
                        ' the loop.
                        Str2 = Str2 & Player.KRRating & Player.KRLetter & F1(ASC)
                    Else
                        Str2 = N2(ASC) & " " & Trim(Mid(Player.FirstName, 1, 1)) & "." & Trim(Player.LastName)
                    End If
                Else
                    Str2 = Space(20)
                End If
                If P3(ASC) <> Nothing Then
                    FileGet(PlayerNum, Player, P3(ASC))
                    Str3 = N3(ASC) & " " & Trim(Mid(Player.FirstName, 1, 1)) & "." & Trim(Player.LastName)
                Else
                    Str3 = Space(20)
                End If
                If P4(ASC) <> Nothing Then
                    FileGet(PlayerNum, Player, P4(ASC))
                    Str4 = F2(ASC) & " " & Trim(Mid(Player.FirstName, 1, 1)) & "." & Trim(Player.LastName)
                    ' A rating is appended only for punters (section 1) and punt returners
                    ' (section 2); backups and field-goal units show names only.
                    Select Case Ty
                        Case 1
                            Str4 = Str4 & "  " & Player.PCRating & Player.PCLetter
                        Case 2
                            ' Slots 0 to 8 are blockers and show the return rating only; the two
                            ' returners also get PRLong in parentheses and PRFairCatch.
                            If ASC < 9 Then
                                Str4 = Str4 & "  " & Player.PRRating & Player.PRLetter
                            Else
                                Str4 = Str4 & "  " & Player.PRRating & Player.PRLetter & "(" & Trim(Player.PRLong) & ")" & Trim(Player.PRFairCatch)
                            End If
                    End Select
                Else
                    Str4 = Space(20)
                End If
                ' Section 5 joins its columns with separators and no padding, so its rows are not
                ' aligned to fixed widths.
                If Ty = 5 Then
                    Txt = Txt & Str1 & " , " & Str2 & " " & Str3 & " " & Str4 & vbCrLf
                Else
                    ' Each cell is padded to 24 characters: "QB J.Smith" (10 characters) gets 14
                    ' spaces. Math.Max keeps a cell longer than 24 from making Space fail; that
                    ' row's later columns shift right instead.
                    Txt = Txt & Str1 & Space(Math.Max(0, 24 - Len(Str1))) & Str2 & Space(Math.Max(0, 24 - Len(Str2))) & Str3 & Space(Math.Max(0, 24 - Len(Str3))) & Str4 & vbCrLf
                End If
            Next ASC
            Text2.Text = Txt
            ' Print adds no line break of its own, so the vbCrLf already ending each row keeps
            ' sections on separate lines.
            Print(TxtFile, Text2.Text)
            ' Clearing Txt here makes each section start from an empty buffer.
            Txt = "" : St = ""
        Next Ty

        Txt = Chr(169) & Trim(Date.Today.Year) & " zalbeVan"
        Text2.Text = Txt
        Print(TxtFile, Text2.Text)
        Txt = "" : St = ""
        ' Closing flushes the output. Text2 is hidden even though this handler never showed it.
        FileClose(TxtFile)
        Text2.Visible = False
    End Sub

    ''' <summary>
    ''' Builds the roster text for the current team record, shows it in Text2, and writes it to a
    ''' file picked through the save dialog.
    ''' </summary>
    Private Sub mnuTextRosterTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextRosterTeam.Click
        PrepareRosterText(TeamCurrentRecord)
        ' Text2 stays visible while the dialog is open, so the roster can be seen before it is
        ' saved.
        Text2.Visible = True
        Text2.Text = Txt
        Dim TxtFile As Integer
        If TxtFile <> 0 Then FileClose(TxtFile)
        TxtFile = FreeFile()
        ' The default name follows the same pattern as the platoon export, with "ROST" in place of
        ' "PLAT".
        Dim OutFileName As String = FilePath & "ROST" & LTrim(LeagueCurrentRecord) & Trim(Team.TeamInitials) & ".TXT"
        SaveFileDialog1.Filter = "Text File|*.TXT"
        SaveFileDialog1.FileName = OutFileName
        ' Cancelling hides the preview and leaves without opening a file.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Text2.Visible = False : Exit Sub
        OutFileName = SaveFileDialog1.FileName
        FileOpen(TxtFile, OutFileName, OpenMode.Output, OpenAccess.Write)
        ' The whole roster goes out in one Print call, exactly as PrepareRosterText left it in
        ' Txt.
        Print(TxtFile, Text2.Text)
        FileClose(TxtFile)
        Text2.Visible = False
    End Sub

End Class
