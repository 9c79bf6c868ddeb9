' Handles menu actions on the draft form that release a team's whole roster and export rosters and
' depth charts as XML or HTML files. Every handler reads fixed-size records into the shared Team,
' Player and League variables with FileGet and writes changes back with FilePut. The exports build
' their markup in the shared string txt, copy it into the txt1 text box, and write the box's text
' to a file the user picks in SaveFileDialog1. PrepareDepthChartHTML builds one team's table. The
' single-team and all-league handlers wrap that table in page markup, and the all-league handler
' loops it over team records 1 to 56.
Partial Public Class frmDraft

    Inherits System.Windows.Forms.Form

    Private Sub mnuReleaseAllPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReleaseAllPlayers.Click
        Dim c As Integer
        Dim TeamMax As Integer
        Dim ans As Long
        Dim BaseCard As String

        ' Both No and Cancel leave at the next line, before any record is read or written.
        ans = MsgBox("Are you sure you want to do this?", MsgBoxStyle.YesNoCancel, "Release All Players On This Team")

        If ans <> MsgBoxResult.Yes Then Exit Sub ' Go Back


        ' The team is read once here and written back once after the loop, so every emptied slot
        ' is saved together.
        FileGet(TeamNum, Team, TeamCurrentRecord)

        ' Each of the 100 roster slots holds a player record number. A zero slot is empty and is
        ' skipped.
        For c = 1 To 100

            If Team.Players(c) Then

                FileGet(PlayerNum, Player, Team.Players(c))

                ' Only the status for the current league (1 to 5) becomes "A". For any other
                ' league number the player record is written back unchanged.
                Select Case LeagueCurrentRecord

                    Case 1
                        Player.League1Status = "A"
                    Case 2
                        Player.League2Status = "A"
                    Case 3
                        Player.League3Status = "A"
                    Case 4
                        Player.League4Status = "A"
                    Case 5
                        Player.League5Status = "A"

                End Select

                FilePut(PlayerNum, Player, Team.Players(c))

                ' A CardLink of "Y" marks a base card. The scan below finds another player record
                ' whose CardLink holds this player's CodeNumber and releases it in the same
                ' league.
                If Trim(Player.CardLink) = "Y" Then

                    BaseCard = Trim(Player.CodeNumber)
                    ' TeamMax keeps the released player's record number so the scan cannot match
                    ' the record it has just written.
                    TeamMax = Team.Players(c)


                    ' Loading each record overwrites Player. That is harmless here, because the
                    ' rostered player was already saved above.
                    For cnt = 1 To PlayerLastRecord
                        FileGet(PlayerNum, Player, cnt)

                        If Trim(Player.CardLink) = BaseCard And cnt <> TeamMax Then

                            Select Case LeagueCurrentRecord

                                Case 1
                                    Player.League1Status = "A"
                                Case 2
                                    Player.League2Status = "A"
                                Case 3
                                    Player.League3Status = "A"
                                Case 4
                                    Player.League4Status = "A"
                                Case 5
                                    Player.League5Status = "A"

                            End Select

                            FilePut(PlayerNum, Player, cnt)
                            ' The scan stops at the first linked record, so only one linked card
                            ' is released per base card.
                            Exit For

                        End If

                    Next

                End If

                ' The slot is cleared even when no linked card was found.
                Team.Players(c) = 0

            End If

        Next

        FilePut(TeamNum, Team, TeamCurrentRecord)

        ' Both views are refreshed from the records just written.
        ShowPlayers()
        ShowTeam()

    End Sub

    Private Sub mnuXMLRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXMLRoster.Click

        Dim FileHandle As Short
        Dim FName As String

        FileGet(TeamNum, Team, TeamCurrentRecord)


        ' Takes the four characters that start five from the end of FilePath. For example,
        ' "C:\X\ABCD\" has length 10, so Mid starts at 6 and returns "ABCD".
        Dim MType = Mid(FilePath, Len(FilePath) - 4, 4)

        txt = "<?xml version='1.0' encoding='ISO-8859-1'?>" & vbCrLf
        txt = txt & "<!--" & Trim(Team.TeamName) & " Roster " & MType & "-->" & vbCrLf


        ' PrepareRosterXML gets the current team's record number.
        PrepareRosterXML(TeamCurrentRecord)

        ' The file is written from the text box rather than from txt, so the box always shows
        ' exactly what gets saved.
        txt1.Text = txt

        If FileHandle Then FileClose(FileHandle)

        FileHandle = FreeFile()

        ' LTrim turns the league number into text. League 2 with initials "NYG" suggests
        ' ...ROST2NYG.XML.
        FName = FilePath & "ROST" & LTrim(LeagueCurrentRecord) & Trim(Team.TeamInitials) & ".XML"

        SaveFileDialog1.FileName = FName
        SaveFileDialog1.Filter = "XML|*.XML"
        ' Cancelling still leaves the roster shown in txt1, but no file is written.
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        FName = SaveFileDialog1.FileName

        FileOpen(FileHandle, FName, OpenMode.Output, OpenAccess.Write)
        Print(FileHandle, txt1.Text)
        FileClose(FileHandle)

    End Sub
    ''' <summary>
    ''' Appends one team's depth chart table to txt, leaving the table open for the caller to close.
    ''' x is a team record number and also replaces the shared Team.
    ''' </summary>
    Sub PrepareDepthChartHTML(ByVal x As Short)

        Dim BaseTxt As String
        Dim c As Short
        Dim s As Short
        Dim r As Single

        Dim ColorHex As String
        Dim TPos, TPos2, G As String

        FileGet(TeamNum, Team, x)

        ' The text and table colours come from txt1. mnuDepthChartAll_Click sets those colours for
        ' each team before calling this.
        ColorHex = System.Drawing.ColorTranslator.ToHtml(txt1.ForeColor)

        ' The team initials are added to every anchor name, so several teams' charts on one page
        ' keep their links apart.
        BaseTxt = Trim(Team.TeamInitials)
        txt = txt & "<body>"

        txt = txt & "<a href='#OT" & BaseTxt & "'>OT</a>  <a href='#OG" & BaseTxt & "'>OG</a>  <a href='#OC" & BaseTxt & "'>OC</a>  " & _
        "<a href='#QB" & BaseTxt & "'>QB</a>  <a href='#RB" & BaseTxt & "'>RB</a>  <a href='#WR" & BaseTxt & "'>WR</a>  <a href='#TE" & BaseTxt & "'>TE</a>  "


        txt = txt & "<a href='#DE" & BaseTxt & "'>DE</a>  <a href='#DT" & BaseTxt & "'>DT</a>  <a href='#LB" & BaseTxt & "'>LB</a>  " & _
       "<a href='#CB" & BaseTxt & "'>CB</a>  <a href='#S" & BaseTxt & "'>S</a>  <a href='#P" & BaseTxt & "'>P</a>  <a href='#K" & BaseTxt & "'>K</a>  <a href='#Sal" & BaseTxt & "'>Salary</a><br><br>"

        ' The header row below has 19 columns, which the colspan=19 section rows match.
        txt = txt & "<table border='1' cellspacing='1' cellpadding='3' bgcolor='" & System.Drawing.ColorTranslator.ToHtml(txt1.BackColor) & "'>" & vbCrLf

        txt = txt & "<tr><th><font color='" & ColorHex & "'> </th><th><font color='" & ColorHex & "'>Last Name</th> <th><font " & _
            "color='" & ColorHex & "'>First Name</th> <th><font color='" & ColorHex & "'>Pos1</th> <th><font color='" & ColorHex & "'>Pos2</th> <th><font " & _
            "color='" & ColorHex & "'>x</th> <th><font color='" & ColorHex & "'>A</th> <th><font color='" & ColorHex & "'>B</th> " & _
            "<th><font color='" & ColorHex & "'>C</th> <th><font color='" & ColorHex & "'>D</th> <th><font color='" & ColorHex & "'>E</th> " & _
            "<th><font color='" & ColorHex & "'>Age</th> <th><font color='" & ColorHex & "'>Inj</th> <th><font color='" & ColorHex & "'>KR</th> " & _
            "<th><font color='" & ColorHex & "'>KC</th> <th><font color='" & ColorHex & "'>PR</th> <th><font color='" & ColorHex & "'>PC</th> <th><font " & _
            "color='" & ColorHex & "'>Pro</th> <th><font color='" & ColorHex & "'>Salary(K)</th></tr>"

        ' The pass number sets the order of the sections. Pass 4 has no Case, so it writes no
        ' heading and, with TPos empty, lists players whose Position1 is blank right after the
        ' centers. An empty TPos2 matches no one.
        For c = 1 To 16
            TPos = ""
            TPos2 = ""
            Select Case c

                Case 1

                    txt += "<tr><td colspan=19><font color='" & ColorHex & "'><b>OFFENSE</b></td></tr>"
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='OT" & BaseTxt & "'>TACKLES:</a></td></tr>"
                    TPos = "T"

                Case 2
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='OG" & BaseTxt & "'>GUARDS:</a></td></tr>"
                    TPos = "G"

                Case 3
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='OC" & BaseTxt & "'>CENTERS:</a></td></tr>"
                    TPos = "C"
                    TPos2 = "OL"

                Case 5
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='QB" & BaseTxt & "'>QUARTERBACKS:</a></td></tr>"
                    TPos = "QB"

                Case 6
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='RB" & BaseTxt & "'>RUNNING BACKS:</a></td></tr>"
                    TPos = "RB"

                Case 7
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='WR" & BaseTxt & "'>WIDE RECEIVERS:</a></td></tr>"
                    TPos = "WR"

                Case 8
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='TE" & BaseTxt & "'>TIGHT ENDS:</a></td></tr>"
                    TPos = "TE"

                Case 9
                    txt += "<tr><td colspan=19><font color='" & ColorHex & "'><b>DEFENSE</b></td></tr>"
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='DE" & BaseTxt & "'>DEFENSE ENDS:</a></td></tr>"
                    TPos = "DE"

                Case 10
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='DT" & BaseTxt & "'>DEFENSE TACKLES:</a></td></tr>"
                    TPos = "DT"
                    TPos2 = "DL"

                Case 11
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='LB" & BaseTxt & "'>LINEBACKERS:</a></td></tr>"
                    TPos = "LB"

                Case 12
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='CB" & BaseTxt & "'>CORNERBACKS:</a></td></tr>"
                    TPos = "CB"
                    TPos2 = "DB"

                Case 13
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='S" & BaseTxt & "'>SAFETIES:</a></td></tr>"
                    TPos = "S"

                Case 14
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='P" & BaseTxt & "'>PUNTERS:</a></td></tr>"
                    TPos = "P"

                Case 15
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='K" & BaseTxt & "'>KICKERS:</a></td></tr>"
                    TPos = "K"

                Case 16
                    txt = txt & "<tr><td><font color='" & ColorHex & "'><a name='Sal" & BaseTxt & "'>TOTAL SALARY:</a></td></tr>"
                    TPos = "~~"

            End Select

            ' Every pass rescans all 100 slots and rereads each player, so the team's players are
            ' read 16 times.
            For s = 1 To 100

                If Team.Players(s) Then

                    FileGet(PlayerNum, Player, Team.Players(s))

                    ' The position tags T, G, C, empty, QB, RB, WR, TE, DE, DT, LB, CB, S, P, K
                    ' and ~~ are all different, and so are OL, DL and DB. A player therefore lands
                    ' in at most one section and is added to the total at most once. A player
                    ' whose position matches no pass is neither listed nor totalled.
                    If RTrim(Player.Position1) = TPos Or (TPos2 <> "" And RTrim(Player.Position1) = TPos2) Then

                        ' For a league number outside 1 to 5, G keeps whatever it held before.
                        Select Case LeagueCurrentRecord
                            Case 1
                                G = Player.Salary1
                            Case 2
                                G = Player.Salary2
                            Case 3
                                G = Player.Salary3
                            Case 4
                                G = Player.Salary4
                            Case 5
                                G = Player.Salary5
                        End Select

                        ' Val reads the leading number in the salary text. For example, "1250"
                        ' adds 1250 and blank text adds 0. r is local, so each call totals only
                        ' its own team.
                        r = r + Val(G)

                        txt = txt & "<tr><td><font color='" & ColorHex & "'> </td> <td><font color='" & ColorHex & "'>" & Player.LastName & "</td><td><font color='" & ColorHex & "'>" & Player.FirstName & "</td>" & _
                                                    "<td><font color='" & ColorHex & "'>" & Player.Position1 & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.Position2 & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.RatingX(0).ToString & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.RatingA(0).ToString & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.RatingB(0).ToString & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.RatingC(0).ToString & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.RatingD(0).ToString & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.RatingE(0).ToString & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.Age & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Player.Injury & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Trim(Player.KRRating) & Player.KRLetter & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Trim(Player.PRRating) & Player.PRLetter & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Trim(Player.KCRating) & Player.KCLetter & "</td><td><font color='" & ColorHex & "'>" & _
                                                    Trim(Player.PCRating) & Player.PCLetter & "<td><font color='" & ColorHex & "'>" & Player.NFLTeam & _
                                                    "</td><td><font color='" & ColorHex & "'>" & G & "</td></tr>"



                    End If

                End If


            Next

        Next

        ' The closing row leaves the other columns empty and puts the salary total in the last
        ' column. Str gives a positive total a leading space, so 3400 appears as " 3400".
        txt = txt & "<tr><td><font color='" & ColorHex & "'> </td> <td><font color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td>" & _
                                    "<td><font color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font " & _
                                    "color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font " & _
                                    "color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font " & _
                                    "color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'></td><td><font " & _
                                    "color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'><td><font color='" & ColorHex & "'></td><td><font color='" & ColorHex & "'>" & Str(r) & _
                                    "</td></tr>"

    End Sub
    Private Sub mnuDepthChartTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDepthChartTeam.Click

        Dim FileHandle As Short
        Dim FName As String

        ' txt is shared with the other exports, so it is emptied before this chart is built.
        txt = ""

        Dim MType = Mid(FilePath, Len(FilePath) - 4, 4)

        ' The title uses whatever is already in Team. PrepareDepthChartHTML reloads Team only
        ' after this line.
        txt = "<html><head><title>" & Team.TeamName & " " & MType & " Depth Chart </title><h3>" & Team.TeamName & " " & MType & "</h3></head>"


        txt = txt & "<body>"
        ' The current team is drawn in txt1's current colours. Nothing here sets them.
        PrepareDepthChartHTML(TeamCurrentRecord)
        txt = txt & "</table></html>"

        txt1.Text = txt

        FileHandle = FreeFile()

        ' Team now holds the current team's record, loaded by PrepareDepthChartHTML, so its
        ' initials name the file, for example DPTH2NYG.HTM.
        FName = FilePath & "DPTH" & LTrim(LeagueCurrentRecord) & Trim(Team.TeamInitials) & ".HTM"

        SaveFileDialog1.FileName = FName
        SaveFileDialog1.Filter = "HTML|*.HTM"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        FName = SaveFileDialog1.FileName

        FileOpen(FileHandle, FName, OpenMode.Output, OpenAccess.Write)
        Print(FileHandle, txt1.Text)
        FileClose(FileHandle)

    End Sub

    Private Sub mnuDepthChartAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDepthChartAll.Click

        ProgressBar1.Value = 0
        ' The maximum matches the 56 team records processed below, and the bar's value advances
        ' once per team.
        ProgressBar1.Maximum = 56


        txt = ""

        Dim FileHandle As Short
        Dim FName As String

        Dim MType = Mid(FilePath, Len(FilePath) - 4, 4)

        ' The league record supplies only the page title and heading.
        FileGet(LeagueNum, League, LeagueCurrentRecord)


        txt = "<html><head><title>" & League.LeagueName.Trim & " " & MType & " Depth Charts </title>" & vbCrLf
        txt = txt & "<h2 align='center'><font face='Arial'>" & League.LeagueName.Trim & " " & MType & " Depth Charts</font></h2></head>" & vbCrLf


        ' Date.Now stamps the page with the time it was generated.
        txt = txt & "<h5 align=right>" & Date.Now & "</h5>" & vbCrLf

        txt = txt & "<body><font face='Arial'>" & vbCrLf

        ' The first pass builds only the index links, skipping team records with blank initials.
        For c = 1 To 56
            FileGet(TeamNum, Team, c)

            If Team.TeamInitials.Trim <> "" Then
                txt = txt & "<a href='#" & Team.TeamInitials.Trim & "'>" & Team.TeamInitials.Trim & "</a> | "
            End If
        Next

        txt = txt & "<p><hr>" & vbCrLf

        ' The second pass writes a section for every record, including those with blank initials.
        ' Those sections have no index link.
        For c = 1 To 56
            ProgressBar1.Value = c
            FileGet(TeamNum, Team, c)
            ' The colours must be set before PrepareDepthChartHTML, which reads them from txt1.
            ' NewKolor and NewKolor2 are Win32 colour values. After the loop, txt1 is left in team
            ' 56's colours.
            txt1.BackColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor)
            txt1.ForeColor = System.Drawing.ColorTranslator.FromWin32(Team.NewKolor2)
            MType = Mid(FilePath, Len(FilePath) - 4, 4)
            txt = txt & "<b><a name='" & Team.TeamInitials & "'>" & Team.TeamName & "</a></b><p>"
            ' PrepareDepthChartHTML reloads record c into Team, which is the same record read just
            ' above.
            PrepareDepthChartHTML(c)
            ' Closes the table that PrepareDepthChartHTML left open and separates it from the next
            ' team.
            txt = txt & "</table><br><hr><br>"

        Next

        txt = txt & "</font></body></html>"

        txt1.Text = txt

        FileHandle = FreeFile()

        ' The default name carries only the league number, for example DPTH_LG_2.HTM.
        FName = FilePath & "DPTH_LG_" & LTrim(LeagueCurrentRecord) & ".HTM"

        SaveFileDialog1.FileName = FName
        SaveFileDialog1.Filter = "HTML|*.HTM"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        FName = SaveFileDialog1.FileName

        FileOpen(FileHandle, FName, OpenMode.Output, OpenAccess.Write)
        Print(FileHandle, txt1.Text)
        FileClose(FileHandle)


        ' The bar is cleared only after a save. Cancelling the dialog exits above and leaves it
        ' full.
        ProgressBar1.Value = 0

    End Sub

End Class
