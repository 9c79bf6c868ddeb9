Partial Public Class frmCoachOld1
    Inherits System.Windows.Forms.Form


    Private Sub mnuImportCoach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportCoach.Click

        Dim CoachFile As String
        Dim ImportNum As Int16
        Dim sa As Int16

        sa = MsgBox("Importing will overwrite the current computer coach selected. Are you sure you want to do this?", MsgBoxStyle.YesNo, "Overwrite this Coach?")

        If sa = MsgBoxResult.No Then 'no selected the import is abandoned
            MsgBox("You should click on the NEW button to make a blank record before importing.")
            Return
        End If

        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Coach Files|*.CCH"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CoachFile = OpenFileDialog1.FileName

            If ImportNum <> 0 Then FileClose(ImportNum)

            ImportNum = FreeFile()
            FileOpen(ImportNum, CoachFile, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Default, CoachLen)
            FileGet(ImportNum, Coach, 1)
            FileClose(ImportNum)

            If Coach.LeagueForThisTeam <> LeagueCurrentRecord Then
                MsgBox("This file was made for team " & Trim(Coach.TeamName) & " in league " & Trim(Coach.LeagueName) & ".")
                ' A refused file leaves the current coach as it was.
                FileGet(CoachNum, Coach, CoachCurrentRecord)
                Exit Sub
            End If

            If Coach.TeamRecordForThisTeam <> TeamCurrentRecord Then
                MsgBox("This file was made for team " & Trim(Coach.TeamName) & ".")
                FileGet(CoachNum, Coach, CoachCurrentRecord)
                Exit Sub
            End If

            KnowIt = False
            PassWordChecker()

            If KnowIt = False Then
                FileGet(CoachNum, Coach, CoachCurrentRecord)
                Exit Sub
            End If

            FilePut(CoachNum, Coach, CoachCurrentRecord)

            MsgBox("Import Complete")
        End If

        ShowCoach()

    End Sub

    Public Sub PassWordChecker()


        Dim PassWordTry1 As String 'Temporary holder for password dim as string now
        Dim PassWordToSee As String 'string used to build password to see... necessary since one character could create capital space
        Dim NumTries As Int16 'number of times they can try to enter the correct password

        If Coach.PassWord1 <> 0 Then
            PassWordToSee = Chr(Coach.PassWord1 + 11)  'set password characters only if they exist (ie.. not = 0)
        End If

        If Coach.PassWord2 <> 0 Then
            PassWordToSee = PassWordToSee & Chr(Coach.PassWord2 + 12) 'set password characters only if they exist (ie.. not = 0)
        End If

        If Coach.PassWord3 <> 0 Then
            PassWordToSee = PassWordToSee & Chr(Coach.PassWord3 + 13) 'set password characters only if they exist (ie.. not = 0)
        End If

        If Coach.PassWord4 <> 0 Then
            PassWordToSee = PassWordToSee & Chr(Coach.PassWord4 + 14) 'set password characters only if they exist (ie.. not = 0)
        End If

        If Coach.PassWord5 <> 0 Then
            PassWordToSee = PassWordToSee & Chr(Coach.PassWord5 + 15) 'set password characters only if they exist (ie.. not = 0)
        End If

        If Coach.PassWord6 <> 0 Then
            PassWordToSee = PassWordToSee & Chr(Coach.PassWord6 + 16) 'set password characters only if they exist (ie.. not = 0)
        End If

        If Coach.PassWord7 <> 0 Then
            PassWordToSee = PassWordToSee & Chr(Coach.PassWord7 + 17) 'set password characters only if they exist (ie.. not = 0)
        End If

        If Coach.PassWord8 <> 0 Then
            PassWordToSee = PassWordToSee & Chr(Coach.PassWord8 + 18) 'set password characters only if they exist (ie.. not = 0)
        End If

Top:
        PassWordTry1 = InputBox("Enter Password (8 Characters Max):", "PassWord") 'Input box for password entry
        If PassWordTry1 = "" Then
            KnowIt = False
            Exit Sub 'user didn't actually want to enter a password
        Else
            PassWordTry1 = Trim(PassWordTry1)
        End If

        NumTries = NumTries + 1

        If NumTries = 3 And PassWordTry1.Trim <> PassWordToSee.Trim Then
            MsgBox("Sorry, but you apparently don't know the correct password.")
            KnowIt = False
            Exit Sub
        End If

        If PassWordTry1.Trim = PassWordToSee.Trim Then
            NumTries = 0
            KnowIt = True
            Exit Sub
        Else
            If NumTries > 1 Then 'only show this if seen box before
                MsgBox("That is not the correct password.  You have " & Str(3 - NumTries) & " try left.")
            Else
                MsgBox("That is not the correct password.  You have " & Str(3 - NumTries) & " tries left.")
            End If
        End If

        If NumTries <= 3 And NumTries <> 0 Then GoTo Top

    End Sub

    Private Sub mnuExportCoach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportCoach.Click

        Dim CoachFile As String
        Dim ExportNum As Int16
        Dim PassWordEntry As String

        SaveCoach()

        PassWordEntry = InputBox("Enter Password (8 Characters Max):", "PassWord") 'Input box for password entry

        If PassWordEntry = "" Then Exit Sub 'user didn't actually want to enter a password

        SaveFileDialog1.Filter = "Coach Files|*.CCH"

        CoachFile = "COACH_" & Trim(Team.TeamInitials) & "LG" & Str(LeagueCurrentRecord) & ".CCH"
        SaveFileDialog1.FileName = CoachFile 'set default name after setting the coach variable

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            CoachFile = SaveFileDialog1.FileName

            If ExportNum <> 0 Then FileClose(ExportNum) 'in case already open

            ExportNum = FreeFile()

            FileOpen(ExportNum, CoachFile, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Default, CoachLen)

            FilePut(ExportNum, Coach, 1)
            FileGet(ExportNum, Coach, 1)
            FileGet(LeagueNum, League, LeagueCurrentRecord)

            Coach.LeagueForThisTeam = LeagueCurrentRecord
            Coach.TeamRecordForThisTeam = TeamCurrentRecord
            Coach.DefaultDefense = Coach.DefaultDefense
            Coach.DefaultOffense = Coach.DefaultOffense
            Coach.TeamName = Team.TeamName
            Coach.LeagueName = League.LeagueName

            FileGet(CoachNum, Coach, CoachCurrentRecord)

            PassWordAuthenticate(PassWordEntry) 'call passWord authenticator
            FilePut(ExportNum, Coach, 1)

            FileClose(ExportNum)
            ShowCoach()
            MsgBox("Export Complete")
        End If


    End Sub

    Sub PassWordAuthenticate(ByVal PassWordText As String)
        'This will evaluate the password

        Dim CharLength As Int16 'number of characters in password must not be greater than 8
        Dim PassWordBuilder As String

        PassWordBuilder = Mid(PassWordText, 1, 8)


        CharLength = Len(PassWordBuilder)

        If CharLength > 0 Then 'password at least some characters
            Coach.PassWord1 = Asc(Mid(PassWordBuilder, 1, 1)) - 11
        Else
            Coach.PassWord1 = 0 'no password whatsoever
        End If

        If CharLength > 1 Then
            Coach.PassWord2 = Asc(Mid(PassWordBuilder, 2, 1)) - 12
        Else
            Coach.PassWord2 = 0
        End If

        If CharLength > 2 Then
            Coach.PassWord3 = Asc(Mid(PassWordBuilder, 3, 1)) - 13
        Else
            Coach.PassWord3 = 0
        End If

        If CharLength > 3 Then
            Coach.PassWord4 = Asc(Mid(PassWordBuilder, 4, 1)) - 14
        Else
            Coach.PassWord4 = 0
        End If

        If CharLength > 4 Then
            Coach.PassWord5 = Asc(Mid(PassWordBuilder, 5, 1)) - 15
        Else
            Coach.PassWord5 = 0
        End If

        If CharLength > 5 Then
            Coach.PassWord6 = Asc(Mid(PassWordBuilder, 6, 1)) - 16
        Else
            Coach.PassWord6 = 0
        End If

        If CharLength > 6 Then
            Coach.PassWord7 = Asc(Mid(PassWordBuilder, 7, 1)) - 17
        Else
            Coach.PassWord7 = 0
        End If

        If CharLength > 7 Then
            Coach.PassWord8 = Asc(Mid(PassWordBuilder, 8, 1)) - 18
        Else
            Coach.PassWord8 = 0
        End If

    End Sub

    Private Sub lblRecFreq1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRecFreq1.DoubleClick

        lblRecFreq1.Text = "" 'blank the frequeny label
        Coach.RecFreq1 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver1 = 0 'set the receiver chosen for the coach to 0
        numRecFreq1.Value = 0 'set the reader to blank
        Receiver(1) = 0 'break the link

        SaveCoach()
        ShowCoach()

    End Sub

    Private Sub lblRecFreq2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecFreq2.DoubleClick
        lblRecFreq2.Text = "" 'blank the frequeny label
        Coach.RecFreq2 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver2 = 0 'set the receiver chosen for the coach to 0
        numRecFreq2.Value = 0 'set the reader to blank
        Receiver(2) = 0 'break the link

        SaveCoach()
        ShowCoach()
    End Sub

    Private Sub lblRecFreq3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecFreq3.DoubleClick
        lblRecFreq3.Text = "" 'blank the frequeny label
        Coach.RecFreq3 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver3 = 0 'set the receiver chosen for the coach to 0
        numRecFreq3.Value = 0 'set the reader to blank
        Receiver(3) = 0 'break the link

        SaveCoach()
        ShowCoach()
    End Sub

    Private Sub lblRecFreq4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecFreq4.DoubleClick
        lblRecFreq4.Text = "" 'blank the frequeny label
        Coach.RecFreq4 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver4 = 0 'set the receiver chosen for the coach to 0
        numRecFreq4.Value = 0 'set the reader to blank
        Receiver(4) = 0 'break the link

        SaveCoach()
        ShowCoach()
    End Sub

    Private Sub lblRecFreq5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecFreq5.DoubleClick
        lblRecFreq5.Text = "" 'blank the frequeny label
        Coach.RecFreq5 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver5 = 0 'set the receiver chosen for the coach to 0
        numRecFreq5.Value = 0 'set the reader to blank
        Receiver(5) = 0 'break the link

        SaveCoach()
        ShowCoach()
    End Sub

    Private Sub lblRecFreq6_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecFreq6.DoubleClick
        lblRecFreq6.Text = "" 'blank the frequeny label
        Coach.RecFreq6 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver6 = 0 'set the receiver chosen for the coach to 0
        numRecFreq6.Value = 0 'set the reader to blank
        Receiver(6) = 0 'break the link

        SaveCoach()
        ShowCoach()
    End Sub

    Private Sub lblRecFreq7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecFreq7.DoubleClick
        lblRecFreq7.Text = "" 'blank the frequeny label
        Coach.RecFreq7 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver7 = 0 'set the receiver chosen for the coach to 0
        numRecFreq7.Value = 0 'set the reader to blank
        Receiver(7) = 0 'break the link

        SaveCoach()
        ShowCoach()
    End Sub

    Private Sub lblRecFreq8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecFreq8.DoubleClick
        lblRecFreq8.Text = "" 'blank the frequeny label
        Coach.RecFreq8 = 0 'set the recFrequency for the coach to 0
        Coach.Receiver8 = 0 'set the receiver chosen for the coach to 0
        numRecFreq8.Value = 0 'set the reader to blank
        Receiver(8) = 0 'break the link

        SaveCoach()
        ShowCoach()
    End Sub

    Private Sub btnExportFrequencies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportFrequencies.Click

        If Coach.Runner1 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner1)
            Player.RunFrequency = numRunFreq1.Value
            FilePut(PlayerNum, Player, Coach.Runner1)
        End If

        If Coach.Runner2 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner2)
            Player.RunFrequency = numRunFreq2.Value
            FilePut(PlayerNum, Player, Coach.Runner2)
        End If

        If Coach.Runner3 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner3)
            Player.RunFrequency = numRunFreq3.Value
            FilePut(PlayerNum, Player, Coach.Runner3)
        End If

        If Coach.Runner4 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Runner4)
            Player.RunFrequency = numRunFreq4.Value
            FilePut(PlayerNum, Player, Coach.Runner4)
        End If

        If Coach.Receiver1 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver1)
            Player.PassFrequency = numRecFreq1.Value
            FilePut(PlayerNum, Player, Coach.Receiver1)
        End If

        If Coach.Receiver2 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver2)
            Player.PassFrequency = numRecFreq2.Value
            FilePut(PlayerNum, Player, Coach.Receiver2)
        End If

        If Coach.Receiver3 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver3)
            Player.PassFrequency = numRecFreq3.Value
            FilePut(PlayerNum, Player, Coach.Receiver3)
        End If

        If Coach.Receiver4 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver4)
            Player.PassFrequency = numRecFreq4.Value
            FilePut(PlayerNum, Player, Coach.Receiver4)
        End If

        If Coach.Receiver5 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver5)
            Player.PassFrequency = numRecFreq5.Value
            FilePut(PlayerNum, Player, Coach.Receiver5)
        End If

        If Coach.Receiver6 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver6)
            Player.PassFrequency = numRecFreq6.Value
            FilePut(PlayerNum, Player, Coach.Receiver6)
        End If

        If Coach.Receiver7 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver7)
            Player.PassFrequency = numRecFreq7.Value
            FilePut(PlayerNum, Player, Coach.Receiver7)
        End If

        If Coach.Receiver8 <> 0 Then
            FileGet(PlayerNum, Player, Coach.Receiver8)
            Player.PassFrequency = numRecFreq8.Value
            FilePut(PlayerNum, Player, Coach.Receiver8)
        End If

        MsgBox("Export complete")
    End Sub

End Class
