' Exports every team in the current league as one hand-built XML file and offers menu and button
' actions that clear platoon slots on the selected team record. The export reads the league
' record, then the 56 team records and each rostered player's record, and concatenates tag strings
' into one string per team. Each team's string is shown in Text1 and printed to the file before
' the next team is read. EmptyPlatoon numbers the 18 player packages 1 to 18 in the same order
' that the export writes its PLATOONS blocks. StdDev reads the player in each team's first roster
' slot and gives the root mean square of one stat difference.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Xml

Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Nothing is written unless the save dialog returns OK. The file is the XML header, then one
    ''' TEAMDATA block per team record 1 to 56, then the closing LEAGUEDATA tag.
    ''' </summary>
    Private Sub ExportToXMLPlatoonFile()

        'Declare variables.

        Dim FH As Short
        Dim LCount, TCount, PlayerCount As System.Int16
        Dim FIL, LN, S1, B, A As String
        ' Define the file name.

        FileGet(LeagueNum, League, LeagueCurrentRecord)
        ' Default name is the prefix plus the trimmed season and league name. For example, season
        ' "7" and name "East" give "XMLLeagueFix7East.XML".
        FIL = "XMLLeagueFix" & Trim(LeagueBritero.League.Season) & Trim(LeagueBritero.League.LeagueName) & ".XML"

        ' FilePath is joined with no separator, so it must already end with one for the file to
        ' land inside that folder.
        FIL = FilePath.ToString & FIL


        'Set up placeholders for the data we'll be creating

        B = Mid(FilePath.ToString, Len(FilePath.ToString) - 4, 4)

        'Set up some of the lines

        LN = "<?xml version='1.0' encoding='ISO-8859-1'?>" & vbCrLf 'Simple line

        LN = LN & "<!-- League " & Str(LeagueCurrentRecord) & " " & Trim(League.LeagueName) & " File " & B & "-->" & vbCrLf
        LN = LN & "<LEAGUEDATA>" & vbCrLf
        ' B holds four characters of FilePath, ending one before its last character, so a path
        ' ending in "\ABCD\" gives "ABCD".
        LN = LN & " <LEAGUEYEAR>" & B & "</LEAGUEYEAR>" & vbCrLf
        LN = LN & " <LEAGUENUMBER>" & Str(LeagueCurrentRecord) & "</LEAGUENUMBER>" & vbCrLf
        ' SecurityElement.Escape turns &, <, >, quote and apostrophe into entities so free text
        ' cannot break the markup.
        LN = LN & " <LEAGUENAME>" & System.Security.SecurityElement.Escape(Trim(LeagueBritero.League.LeagueName)) & "</LEAGUENAME>" & vbCrLf
        LN = LN & " <WEBADDRESS>" & System.Security.SecurityElement.Escape(LeagueBritero.League.WebAddress.Trim) & "</WEBADDRESS>" & vbCrLf
        LN = LN & " <LOCKED>NO</LOCKED>" & vbCrLf


        ' Text1 serves as the output buffer: the header is staged here and printed only after the
        ' dialog is accepted.
        Text1.Text = LN
        LN = ""


        If FH Then FileClose(FH)

        ' FreeFile hands out an unused file number for the Print and FileClose calls below.
        FH = FreeFile()
        SaveFileDialog1.FileName = FIL
        SaveFileDialog1.Filter = "XML|*.XML"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            FIL = SaveFileDialog1.FileName
            ' Output mode truncates an existing file of that name before writing.
            FileOpen(FH, FIL, OpenMode.Output, OpenAccess.Write)

            ' Print adds no newline of its own, so every line relies on the vbCrLf built into the
            ' text.
            Print(FH, Text1.Text)

            Me.Cursor = Cursors.WaitCursor

            ' Team records are assumed to be numbered 1 to 56, so the bar's maximum matches the
            ' loop bound and reaches full at the last team.
            ProgressBar1.Maximum = 56

            For TCount = 1 To 56
                ProgressBar1.Value = TCount
                ' Loads the team record into the shared Team structure that every tag below reads
                ' from.
                FileGet(TeamNum, Team, TCount)
                LN = ""

                LN &= " <TEAMDATA>" & vbCrLf
                LN &= "  " & Trimmer(System.Security.SecurityElement.Escape(Team.TeamName.Trim), "<TEAMNAME>", "</TEAMNAME>") & vbCrLf
                LN &= "  " & Trimmer(Team.TeamInitials.Trim, "<TEAMINITIALS>", "</TEAMINITIALS>") & vbCrLf
                LN &= "  " & Trimmer(Team.Helmet, "<HELMET>", "</HELMET>")
                ' ToString gives no leading space, unlike the Str calls below, where Str(3) gives
                ' " 3".
                LN &= "  <TEAMNUMBER>" & TCount.ToString & "</TEAMNUMBER>" & vbCrLf
                LN &= "  <KOLOR>" & Team.NewKolor.ToString & "</KOLOR>" & vbCrLf
                LN &= "  <KOLOR2>" & Team.NewKolor2.ToString & "</KOLOR2>" & vbCrLf
                LN &= "  <HOT>" & Str(Team.Hot) & "</HOT>" & vbCrLf
                LN &= "  <COLD>" & Str(Team.Cold) & "</COLD>" & vbCrLf
                LN &= "  <PRECIPITATION>" & Str(Team.Precipitation) & "</PRECIPITATION>" & vbCrLf
                LN &= "  <WIND>" & Str(Team.Wind) & "</WIND>" & vbCrLf
                LN &= "  <TURF>" & Str(Team.Turf) & "</TURF>" & vbCrLf
                LN &= "  " & Trimmer(System.Security.SecurityElement.Escape(Team.Stadium), "<STADIUM>", "</STADIUM>")
                LN &= "  " & Trimmer(System.Security.SecurityElement.Escape(Team.Coach), "<COACH>", "</COACH>")
                ' The stored values are shifted on output: an InitialOffense of 0 to 4 becomes 1
                ' to 5 and an InitialDefense of 0 to 4 becomes 6 to 10, the same numbers
                ' EmptyPlatoon uses for the offensive and defensive packages.
                LN &= "  <INITIALOFFENSE>" & Str(Team.InitialOffense + 1) & "</INITIALOFFENSE>" & vbCrLf
                LN &= "  <INITIALDEFENSE>" & Str(Team.InitialDefense + 6) & "</INITIALDEFENSE>" & vbCrLf
                LN &= "  <PLAYERS>" & vbCrLf
                ' Roster slots run 1 to 100, and a zero marks an empty slot, so PLAYERS always has
                ' exactly 100 entries.
                For PlayerCount = 1 To 100
                    If Team.Players(PlayerCount) <> 0 Then
                        ' The player's record number, which the web import reads back.
                        LN &= "      <PLAYERNUMBER>" & Str(Team.Players(PlayerCount)) & "</PLAYERNUMBER>" & vbCrLf
                    Else
                        LN &= "      <PLAYERNUMBER>" & Str(Team.Players(PlayerCount)) & "</PLAYERNUMBER>" & vbCrLf

                    End If
                Next PlayerCount


                LN &= "  </PLAYERS>" & vbCrLf
                LN &= "  <SALARIES>" & vbCrLf
                For PlayerCount = 1 To 100
                    If Team.Players(PlayerCount) <> 0 Then
                        ' The slot holds a player record number, which is read into the shared
                        ' Player structure.
                        FileGet(PlayerNum, Player, Team.Players(PlayerCount))
                        ' LeagueCurrentRecord picks which of the five salary fields applies. Any
                        ' other value writes no SALARY for a filled slot, while empty slots still
                        ' write 0.
                        Select Case LeagueCurrentRecord
                            Case 1
                                LN &= "      <SALARY>" & Player.Salary1.Trim & "</SALARY>" & vbCrLf
                            Case 2
                                LN &= "      <SALARY>" & Player.Salary2.Trim & "</SALARY>" & vbCrLf
                            Case 3
                                LN &= "      <SALARY>" & Player.Salary3.Trim & "</SALARY>" & vbCrLf
                            Case 4
                                LN &= "      <SALARY>" & Player.Salary4.Trim & "</SALARY>" & vbCrLf
                            Case 5
                                LN &= "      <SALARY>" & Player.Salary5.Trim & "</SALARY>" & vbCrLf
                        End Select
                    Else
                        LN &= "      <SALARY>0</SALARY>" & vbCrLf
                    End If
                Next PlayerCount

                LN &= "  </SALARIES>" & vbCrLf
                ' NEWSALARIES, BIDS and BIDONPLAYERS are written as 100 zeros each, so every list
                ' has one entry per roster slot whatever the team holds.
                LN &= "  <NEWSALARIES>" & vbCrLf
                For PlayerCount = 1 To 100
                    LN &= "      <NEWSALARY>0</NEWSALARY>" & vbCrLf
                Next PlayerCount
                LN &= "  </NEWSALARIES>" & vbCrLf

                LN &= "  <BIDS>" & vbCrLf
                For PlayerCount = 1 To 100
                    LN &= "      <BID>0</BID>" & vbCrLf
                Next PlayerCount
                LN &= "  </BIDS>" & vbCrLf
                LN &= "  <BIDONPLAYERS>" & vbCrLf
                For PlayerCount = 1 To 100

                    LN &= "      <PLAYERBIDON>0</PLAYERBIDON>" & vbCrLf
                Next PlayerCount

                LN &= "  </BIDONPLAYERS>" & vbCrLf
                LN &= "  <PLAYERSTATUS>" & vbCrLf
                For PlayerCount = 1 To 100
                    ' Unlike SALARIES, empty slots write nothing here, so a team with 40 filled
                    ' slots gets 40 STATUS entries, listed in slot order.
                    If Team.Players(PlayerCount) <> 0 Then
                        ' The player record is read again because Player was overwritten by each
                        ' read in the salary loop.
                        FileGet(PlayerNum, Player, Team.Players(PlayerCount))
                        Select Case LeagueCurrentRecord
                            Case 1
                                LN &= "      <STATUS>" & Player.League1Status & "</STATUS>" & vbCrLf
                            Case 2
                                LN &= "      <STATUS>" & Player.League2Status & "</STATUS>" & vbCrLf
                            Case 3
                                LN &= "      <STATUS>" & Player.League3Status & "</STATUS>" & vbCrLf
                            Case 4
                                LN &= "      <STATUS>" & Player.League4Status & "</STATUS>" & vbCrLf
                            Case 5
                                LN &= "      <STATUS>" & Player.League5Status & "</STATUS>" & vbCrLf
                        End Select
                    End If

                Next PlayerCount
                LN &= "  </PLAYERSTATUS>" & vbCrLf

                ' Eighteen PLATOONS blocks of 11 entries (indexes 0 to 10) follow in a fixed
                ' order. All share the same tag, so a reader tells them apart only by position:
                ' five offensive packages, five defensive, kick return, punt return, kickoff,
                ' punt, field goal, then the offensive, defensive and special backups.
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.OPackage1(PlayerCount)) & "</PLATOON>" & vbCrLf

                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.OPackage2(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.OPackage3(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.OPackage4(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.OPackage5(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf


                '<DPACKAGES->
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.DPackage1(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.DPackage2(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.DPackage3(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.DPackage4(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.DPackage5(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf


                '<KORETURN>
                LN &= "    <PLATOONS>" & vbCrLf

                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.KORetPackage(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf


                '<PTR>
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.PTRetPackage(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf


                '<KO>
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.KOPackage(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf


                '<PT>
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.PTPackage(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf


                '<FIELDGOAL>
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.FieldGoal(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf

                '<OBackups>
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.OBackups(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf

                '<DBackups>
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.DBackups(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf

                '<SBackups>
                LN &= "    <PLATOONS>" & vbCrLf
                For PlayerCount = 0 To 10
                    LN &= "      <PLATOON>" & Str(Team.SBackups(PlayerCount)) & "</PLATOON>" & vbCrLf
                Next PlayerCount
                LN &= "    </PLATOONS>" & vbCrLf
                LN &= " </TEAMDATA>" & vbCrLf
                ' Each team's block is printed as soon as it is built, so Text1 ends up showing
                ' only the last text written.
                Text1.Text = LN
                Print(FH, Text1.Text)
            Next TCount

            LN = "</LEAGUEDATA>" & vbCrLf
            Text1.Text = LN
            Print(FH, Text1.Text)

            ' Closing the file number flushes the output and frees the number for later FreeFile
            ' calls.
            FileClose(FH)

            Me.Cursor = Cursors.Default
            ' The bar is reset only on the accepted path, because a cancelled dialog never moves
            ' it.
            ProgressBar1.Value = 0
        End If
    End Sub
    Private Sub mnuExportXMLPlatoons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportXMLPlatoons.Click

        ExportToXMLPlatoonFile()


    End Sub
    ''' <summary>
    ''' Only the player in each team's roster slot 1 is sampled, and teams with that slot empty are
    ''' skipped. The value is the square root of the mean squared difference between two LeagueStats
    ''' entries chosen by x, with no mean subtracted. For example, differences 3 and 4 give
    ''' sqrt(25/2), about 3.54.
    ''' </summary>
    Public Function StdDev(ByVal x As String) As Single
        Dim div, tot As Single
        Dim P, q As Short

        tot = 0
        P = 0
        For q = 1 To 56
            FileGet(TeamNum, Team, q)
            If Team.Players(1) <> 0 Then
                FileGet(PlayerNum, Player, Team.Players(1))
                Select Case x
                    Case "KORet"
                        ' div is declared outside the loop, so an unrecognized x leaves it at 0
                        ' and every term adds nothing.
                        div = Player.LeagueStats(15) - Player.LeagueStats(13)
                    Case "KOCov"
                        div = Player.LeagueStats(13) - Player.LeagueStats(16)
                    Case "PTCov"
                        div = Player.LeagueStats(14) - Player.LeagueStats(18)
                    Case "PTRet"
                        div = Player.LeagueStats(17) - Player.LeagueStats(14)
                End Select
                div = div ^ 2
                tot = tot + div
                P += 1
            End If
        Next q

        ' If no team has slot 1 filled, P stays 0 and the Single division 0/0 makes the result
        ' NaN.
        StdDev = (tot / (P)) ^ 0.5


    End Function


    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        Dim x As Int32
        x = 0

    End Sub
    ''' <summary>
    ''' Platoon holds the package number in the 1 to 18 scheme that EmptyPlatoon uses. The
    ''' btnOffProSet click runs only after the emptied record has been written back.
    ''' </summary>
    Private Sub mnuEmptyThisPlatoon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmptyThisPlatoon.Click
        EmptyPlatoon(Platoon)
        btnOffProSet.PerformClick()
    End Sub
    ''' <summary>
    ''' Reads the current team record, zeroes all 11 entries of package x, and writes the record
    ''' back. A record number of 0 means no team is chosen, so nothing is read or written. Any x
    ''' outside 1 to 18 rewrites the record unchanged.
    ''' </summary>
    Private Sub EmptyPlatoon(ByVal x As Short)
        Dim L, P As Short
        If TeamCurrentRecord = 0 Then Exit Sub

        FileGet(TeamNum, Team, TeamCurrentRecord)

        ' The Select runs inside the loop, so it is evaluated 11 times for the same x, once per
        ' entry index 0 to 10.
        For L = 0 To 10
            Select Case x
                Case 1
                    Team.OPackage1(L) = 0
                Case 2
                    Team.OPackage2(L) = 0
                Case 3
                    Team.OPackage3(L) = 0
                Case 4
                    Team.OPackage4(L) = 0
                Case 5
                    Team.OPackage5(L) = 0
                Case 6
                    Team.DPackage1(L) = 0
                Case 7
                    Team.DPackage2(L) = 0
                Case 8
                    Team.DPackage3(L) = 0
                Case 9
                    Team.DPackage4(L) = 0
                Case 10
                    Team.DPackage5(L) = 0
                Case 11
                    Team.KORetPackage(L) = 0
                Case 12
                    Team.PTRetPackage(L) = 0
                Case 13
                    Team.KOPackage(L) = 0
                Case 14
                    Team.PTPackage(L) = 0
                Case 15
                    Team.FieldGoal(L) = 0
                Case 16
                    Team.OBackups(L) = 0
                Case 17
                    Team.DBackups(L) = 0
                Case 18
                    Team.SBackups(L) = 0
            End Select
        Next L
        FilePut(TeamNum, Team, TeamCurrentRecord)
    End Sub

    Private Sub mnuEmptyAllPlatoons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmptyAllPlatoons.Click
        Dim x As Short

        ' Each call reads and writes the team record on its own, so the 18 packages cost 18 read
        ' and write pairs. The refresh click comes once, after all of them.
        For x = 1 To 18
            EmptyPlatoon(x)
        Next
        btnOffProSet.PerformClick()
    End Sub

    ''' <summary>
    ''' One handler serves the eleven Enter buttons. With Option Strict Off, sender.Tag is resolved
    ''' at run time and passed to AddPlayer, so the Tag set on each button decides which entry it
    ''' affects.
    ''' </summary>
    Private Sub btnEnter0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter0.Click, btnEnter1.Click, btnEnter10.Click, btnEnter2.Click, btnEnter3.Click, btnEnter4.Click, btnEnter5.Click, btnEnter6.Click, btnEnter7.Click, btnEnter8.Click, btnEnter9.Click
        AddPlayer(sender.tag)
    End Sub

    Private Sub tbBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnExit.Click
        ' Reuses the Exit menu item's handler, so the toolbar button and the menu item behave the
        ' same.
        mnuExit.PerformClick()
    End Sub

    ''' <summary>
    ''' The method has no Handles clause, so it runs only if it is attached elsewhere.
    ''' </summary>
    Private Sub cboSwitch_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Combo indexes are zero-based and team records one-based, so index 0 selects record 1. No
        ' selection (index -1) gives 0, which EmptyPlatoon treats as no team.
        TeamCurrentRecord = cboSwitch.SelectedIndex + 1

        ShowTeam(TeamCurrentRecord)

        btnOffProSet.PerformClick()

    End Sub
End Class
