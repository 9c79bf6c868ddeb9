' Presents the platoon line-ups for the current team and exports every package to a text file. On
' load the form picks the column header from the ID code, fills the switch combo from team records
' 1 to 56 and shows the current team. The export reads the shared Team and Player records through
' FileGet and builds each block in the shared Txt string. It then writes the text through Text2
' with Print. The form relies on the TeamNum and PlayerNum files already being open and on
' TeamCurrentRecord pointing at a valid team record.
Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub frmPlatoons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The help file is looked for beside the executable, so the form's help depends on the
        ' install folder.
        HelpProvider1.HelpNamespace = Application.StartupPath & "\help_org.chm"

        Me.lblCurrentTeamNumber.Text = TeamCurrentRecord

        Dim w As String = Updat.IDCode.Trim()

        ' Only the ID code MASTER60 gets the wider header, which includes the PFF position
        ' columns.
        Select Case w
            Case "MASTER60"
                Label1.Text = "Name                            Pos      x A B C D E Inj  PFF > QB,WR,TE,HB,FB,T,G,C - DE,DT,OLB,ILB,CB,S"
            Case Else
                Label1.Text = "Name                            Pos      x A B C D E Inj"
        End Select


        Dim i As Short

        'Fill team combo box

        For i = 1 To 56
            ' Each read overwrites the shared Team record, so after the loop Team holds record 56.
            ' Combo item k then corresponds to record k+1.
            FileGet(TeamNum, Team, i)
            cboSwitch.Items.Add(Team.TeamName)
        Next i

        ' PosType is reset to 99 before ShowTeam runs, so the first display does not use a
        ' leftover position value.
        PosType = 99

        ShowTeam(TeamCurrentRecord)

    End Sub

    Private Sub mnuTextPlatoonsNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextPlatoonsNumbers.Click

        Dim OPos1(10) As Integer
        Dim OPos2(10) As Integer
        Dim OPos3(10) As Integer
        Dim SPos(10) As Integer

        Dim j As Short
        Dim A1 As String
        Dim A2 As String
        Dim A3 As String
        Dim SP As String
        Dim i As Short
        Dim line As String
        Dim tx As Integer
        Dim SaveName As String

        ' Takes the two characters just before the last one of FilePath. For example, "C:\LG\S05\"
        ' gives "05", which is then used in the header line.
        Dim y As String = Mid(FilePath, Len(FilePath) - 2, 2)

        If tx <> 0 Then
            FileClose(tx)
        End If

        tx = FreeFile()

        ' The proposed name is built from the folder, the league record and the team initials, and
        ' the user may change it in the dialog.
        SaveName = FilePath & "PLAT" & LTrim(LeagueCurrentRecord) & Trim(Team.TeamInitials) & ".TXT"

        SaveFileDialog1.Filter = "Text File|*.TXT"
        SaveFileDialog1.FileName = SaveName
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        SaveName = SaveFileDialog1.FileName

        FileOpen(tx, SaveName, OpenMode.Output, OpenAccess.Write)

        ' Rereading the current team here means the package arrays below come from
        ' TeamCurrentRecord, not from whatever record Team last held.
        FileGet(TeamNum, Team, TeamCurrentRecord)

        line = Trim(Team.TeamName) & " " & y & " Platoons" & vbCrLf

        ' The export writes five blocks of four columns, each with 11 slots from 0 to 10. In block
        ' 5 the last two columns are blank because their entries are zero.
        For i = 1 To 5
            Select Case i
                Case 1
                    For j = 0 To 10
                        A1 = "Pro Set"
                        A2 = "2-TE"
                        A3 = "Long"
                        SP = "Punt"
                        OPos1(j) = Team.OPackage1(j)
                        OPos2(j) = Team.OPackage2(j)
                        OPos3(j) = Team.OPackage3(j)
                        SPos(j) = Team.PTPackage(j)
                    Next
                Case 2
                    For j = 0 To 10
                        A1 = "4-WR"
                        A2 = "Ace"
                        A3 = "Off Subs"
                        SP = "Punt Ret"
                        OPos1(j) = Team.OPackage4(j)
                        OPos2(j) = Team.OPackage5(j)
                        OPos3(j) = Team.OBackups(j)
                        SPos(j) = Team.PTRetPackage(j)
                    Next
                Case 3
                    For j = 0 To 10
                        A1 = "3-4"
                        A2 = "4-3"
                        A3 = "Short"
                        SP = "Spec Subs"
                        OPos1(j) = Team.DPackage1(j)
                        OPos2(j) = Team.DPackage2(j)
                        OPos3(j) = Team.DPackage3(j)
                        SPos(j) = Team.SBackups(j)
                    Next
                Case 4
                    For j = 0 To 10
                        A1 = "Nickel"
                        A2 = "Dime"
                        A3 = "Def Subs"
                        SP = "FG"
                        OPos1(j) = Team.DPackage4(j)
                        OPos2(j) = Team.DPackage5(j)
                        OPos3(j) = Team.DBackups(j)
                        SPos(j) = Team.FieldGoal(j)
                    Next
                Case 5
                    For j = 0 To 10
                        A1 = "Kickoff"
                        A2 = "KO Ret"
                        A3 = ""
                        SP = ""
                        OPos1(j) = Team.KOPackage(j)
                        OPos2(j) = Team.KORetPackage(j)
                        OPos3(j) = 0
                        SPos(j) = 0
                    Next
            End Select

            ' The team header appears only in the first block, because line is cleared after each
            ' block.
            Txt = line & vbCrLf


            ' Every column except the last is padded to 25 characters, so a label longer than 25
            ' makes Space fail. A player entry longer than that is written without padding.
            Txt = Txt & A1 & Space(25 - Len(A1)) & A2 & Space(25 - Len(A2)) & A3 & Space(25 - Len(A3)) & SP & vbCrLf

            For j = 0 To 10

                If OPos1(j) <> 0 Then
                    FileGet(PlayerNum, Player, OPos1(j))
                    ' Str gives a leading space for the slot number, so slot 3 prints as " 3".
                    A1 = Str(j) & " " & Trim(Player.FirstName) & " " & Player.LastName.Trim()
                Else
                    ' An empty slot is 20 spaces, and the padding on the next row line widens it
                    ' to 25.
                    A1 = Space(20)
                End If

                If OPos2(j) <> 0 Then
                    FileGet(PlayerNum, Player, OPos2(j))
                    A2 = Str(j) & " " & Trim(Player.FirstName) & " " & Player.LastName.Trim()
                Else
                    A2 = Space(20)
                End If

                If OPos3(j) <> 0 Then
                    FileGet(PlayerNum, Player, OPos3(j))
                    A3 = Str(j) & " " & Trim(Player.FirstName) & " " & Player.LastName.Trim()
                Else
                    A3 = Space(20)
                End If

                If SPos(j) <> 0 Then
                    FileGet(PlayerNum, Player, SPos(j))
                    SP = Str(j) & " " & Trim(Player.FirstName) & " " & Player.LastName.Trim()
                Else
                    SP = Space(20)
                End If


                ' Math.Max keeps the pad at zero or more, so long names push later columns right
                ' instead of raising an error.
                Txt = Txt & A1 & Space(Math.Max(0, 25 - Len(A1))) & A2 & Space(Math.Max(0, 25 - Len(A2))) & A3 & Space(Math.Max(0, 25 - Len(A3))) & SP & vbCrLf

            Next
            Text2.Text = Txt
            ' The block is shown in Text2 and then printed from it, so the file receives exactly
            ' what the text box holds.
            Print(tx, Text2.Text)
            Txt = ""
            line = ""
        Next

        FileClose(tx)

    End Sub
End Class
