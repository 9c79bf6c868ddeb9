' Displays one eleven-slot platoon from a team's stored packages on the form and totals the shown
' players' ratings. Each Plat routine sets the shared Platoon number, reads the current team
' record, puts a position prefix for each slot in P and passes that package slot's player record
' number to ShowPlatoon. ShowPlatoon reads the player record, writes a formatted line to the
' slot's label and keeps the record number in PlayerUsed, which Totals then rereads to sum the
' ratings. Platoon must be set before ShowPlatoon runs, because it picks which columns are shown
' and how Totals combines them.
Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the line for slot i from player record x, with prefix as the slot's position label. A
    ''' zero x, an x past PlayerLastRecord, or a Platoon above 18 shows only the prefix and stores 0
    ''' in PlayerUsed(i), so Totals skips that slot. Platoon up to 10 and 16 to 17 show ratings X
    ''' and A to E, while 11 to 15 and 18 show the kick and punt coverage and return ratings.
    ''' </summary>
    Public Sub ShowPlatoon(ByVal prefix As String, ByVal x As Short, ByVal i As Short)
        Dim temp, temp1 As String
        ' This branch takes any Platoon up to 10, which includes the offensive packages set by the
        ' Plat routines below.
        If (x <> 0) And (Platoon <= 10) And (x <= PlayerLastRecord) Then
            ' Reads the record into the shared Player structure, replacing whatever the previous
            ' call left there.
            FileGet(PlayerNum, Player, x)
            temp = (Player.Position1).Trim & Spc(Player.Position1.Trim, 3)
            Select Case Player.SecondaryPosition.Trim
                ' A secondary position is shown only when it trims to one of these offensive
                ' codes; any other value falls back to Position2.
                Case "P", "K", "QB", "WR", "TE", "RB", "OL" : temp1 = (Player.SecondaryPosition).Trim & Spc(Player.SecondaryPosition.Trim, 3)
                Case Else
                    ' Position2 counts as filled only when its first character is neither NUL nor
                    ' a space, so a blank or zero-filled field gives three spaces instead.
                    If (Asc(Mid$(Player.Position2, 1, 1)) <> 0) And (Asc(Mid$(Player.Position2, 1, 1)) <> 32) Then
                        temp1 = (Player.Position2).Trim & Spc(Player.Position2.Trim, 3)
                    Else
                        temp1 = Space(3)
                    End If
            End Select
            ' The name is cut to the first initial, a period and at most 12 characters of the last
            ' name, so first name Ann and last name Lee give A.Lee before the position columns.
            Txt = prefix & Mid$((Player.FirstName), 1, 1) & "." & Mid$((Player.LastName), 1, 12) & temp & " " & temp1 & " " & Player.RatingX(0).ToString & " " & Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & Player.Injury
            ' Recording x here lets Totals reread exactly the players now on screen.
            PlayerUsed(i) = x
        ElseIf (x <> 0) And (Platoon > 10) And (Platoon <= 15) And (x <= PlayerLastRecord) Then
            FileGet(PlayerNum, Player, x)
            temp = (Player.Position1).Trim & Spc(Player.Position1.Trim, 3)
            Select Case Player.SecondaryPosition.Trim
                Case "P", "K", "QB", "WR", "TE", "RB", "OL" : temp1 = (Player.SecondaryPosition).Trim & Spc(Player.SecondaryPosition.Trim, 3)
                Case Else
                    If (Asc(Mid$(Player.Position2, 1, 1)) <> 0) And (Asc(Mid$(Player.Position2, 1, 1)) <> 32) Then
                        temp1 = (Player.Position2).Trim & Spc(Player.Position2.Trim, 3)
                    Else
                        temp1 = Space(3)
                    End If
            End Select
            ' Special-teams lines leave out the secondary position computed above and show each
            ' rating with its letter, with return ratings joined to their long value by a hyphen.
            Txt = prefix & Mid$((Player.FirstName), 1, 1) & "." & Mid$((Player.LastName), 1, 12) & temp & " " & Player.KCRating.Trim & Player.KCLetter.Trim & " " & Player.PCRating.Trim & Player.PCLetter.Trim & " " & Player.KRRating.Trim & Player.KRLetter.Trim & "-" & Player.KRLong.Trim & " " & Player.PRRating.Trim & Player.PRLetter.Trim & "-" & Player.PRLong.Trim & " " & Player.Injury
            PlayerUsed(i) = x
        ElseIf (x <> 0) And (Platoon = 18) And (x <= PlayerLastRecord) Then
            FileGet(PlayerNum, Player, x)
            temp = (Player.Position1).Trim & Spc(Player.Position1.Trim, 3)
            Select Case Player.SecondaryPosition.Trim
                Case "P", "K", "QB", "WR", "TE", "RB", "OL" : temp1 = (Player.SecondaryPosition).Trim & Spc(Player.SecondaryPosition.Trim, 3)
                Case Else
                    If (Asc(Mid$(Player.Position2, 1, 1)) <> 0) And (Asc(Mid$(Player.Position2, 1, 1)) <> 32) Then
                        temp1 = (Player.Position2).Trim & Spc(Player.Position2.Trim, 3)
                    Else
                        temp1 = Space(3)
                    End If
            End Select
            Txt = prefix & Mid$((Player.FirstName), 1, 1) & "." & Mid$((Player.LastName), 1, 12) & temp & " " & Player.KCRating.Trim & Player.KCLetter.Trim & " " & Player.PCRating.Trim & Player.PCLetter.Trim & " " & Player.KRRating.Trim & Player.KRLetter.Trim & "-" & Player.KRLong.Trim & " " & Player.PRRating.Trim & Player.PRLetter.Trim & "-" & Player.PRLong.Trim & " " & Player.Injury
            PlayerUsed(i) = x
        ElseIf (x <> 0) And (Platoon >= 16) And (Platoon <= 17) And (x <= PlayerLastRecord) Then
            FileGet(PlayerNum, Player, x)
            temp = (Player.Position1).Trim & Spc(Player.Position1.Trim, 3)
            Select Case Player.SecondaryPosition.Trim
                Case "P", "K", "QB", "WR", "TE", "RB", "OL" : temp1 = (Player.SecondaryPosition).Trim & Spc(Player.SecondaryPosition.Trim, 3)
                Case Else
                    If (Asc(Mid$(Player.Position2, 1, 1)) <> 0) And (Asc(Mid$(Player.Position2, 1, 1)) <> 32) Then
                        temp1 = (Player.Position2).Trim & Spc(Player.Position2.Trim, 3)
                    Else
                        temp1 = Space(3)
                    End If
            End Select
            Txt = prefix & Mid$((Player.FirstName), 1, 1) & "." & Mid$((Player.LastName), 1, 12) & temp & " " & temp1 & " " & Player.RatingX(0).ToString & " " & Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & Player.Injury
            PlayerUsed(i) = x
        Else
            ' Clearing the slot keeps a record number left from an earlier platoon out of Totals.
            PlayerUsed(i) = 0
            Txt = prefix
        End If
        ' Only indexes 0 to 10 have labels; any other i still updates PlayerUsed but changes no
        ' text.
        Select Case i
            Case 0 : Me.lblPlatoon0.Text = Txt
            Case 1 : Me.lblPlatoon1.Text = Txt
            Case 2 : Me.lblPlatoon2.Text = Txt
            Case 3 : Me.lblPlatoon3.Text = Txt
            Case 4 : Me.lblPlatoon4.Text = Txt
            Case 5 : Me.lblPlatoon5.Text = Txt
            Case 6 : Me.lblPlatoon6.Text = Txt
            Case 7 : Me.lblPlatoon7.Text = Txt
            Case 8 : Me.lblPlatoon8.Text = Txt
            Case 9 : Me.lblPlatoon9.Text = Txt
            Case 10 : Me.lblPlatoon10.Text = Txt
        End Select
    End Sub
    ''' <summary>
    ''' Sums ratings of the players held in PlayerUsed slots 0 to 10, rereading each record from the
    ''' file, and writes the sums chosen by Platoon to lblTotals; slots holding 0 are skipped.
    ''' </summary>
    Public Sub Totals()
        Dim a, a1, a2, a3, a4, x, x1, x2, x3, x4 As Integer
        Dim y As Integer = 0
        ' The first pass adds every rating column for all filled slots; Val turns each field into
        ' a number before it is added to the Integer sums.
        Do Until y = 11
            If PlayerUsed(y) <> 0 Then
                FileGet(PlayerNum, Player, PlayerUsed(y))
                x3 += Val(Player.RatingX(0))
                a += Val(Player.RatingA(0))
                a1 += Val(Player.RatingB(0))
                a2 += Val(Player.RatingC(0))
                a3 += Val(Player.RatingD(0))
                a4 += Val(Player.RatingE(0))
                x1 += Val(Player.KCRating)
                x2 += Val(Player.PCRating)
                x += Val(Player.KRRating)
                x4 += Val(Player.PRRating)
            End If
            y += 1
        Loop
        ' Str puts a leading space before non-negative numbers, which is what separates the
        ' columns in the label text.
        Select Case Platoon
            ' For Platoon 5 and below the A to E sums from the first pass are discarded and
            ' rebuilt by slot: slot 0 adds only C, D and E, slots 1 to 4 add RatingX in place of
            ' both A and B, and slots 5 to 10 add A to E. For example, a slot 3 player with X 6
            ' and C 2 adds 6 to a, 6 to a1 and 2 to a2.
            Case Is <= 5
                a = 0
                a1 = 0
                a2 = 0
                a3 = 0
                a4 = 0
                y = 0
                Do Until y = 11
                    If PlayerUsed(y) <> 0 Then
                        FileGet(PlayerNum, Player, PlayerUsed(y))
                        Select Case y
                            Case Is > 4
                                a += Val(Player.RatingA(0))
                                a1 += Val(Player.RatingB(0))
                                a2 += Val(Player.RatingC(0))
                                a3 += Val(Player.RatingD(0))
                                a4 += Val(Player.RatingE(0))
                            Case 0
                                a += 0
                                a1 += 0
                                a2 += Val(Player.RatingC(0))
                                a3 += Val(Player.RatingD(0))
                                a4 += Val(Player.RatingE(0))
                            Case Else
                                a += Val(Player.RatingX(0))
                                a1 += Val(Player.RatingX(0))
                                a2 += Val(Player.RatingC(0))
                                a3 += Val(Player.RatingD(0))
                                a4 += Val(Player.RatingE(0))
                        End Select
                    End If
                    y += 1
                Loop
                lblTotals.Text = "Totals:               " & Str(a) & Str(a1) & Str(a2) & Str(a3) & Str(a4)
            ' Platoons 6 to 10 show the plain first-pass sums of A to E.
            Case Is <= 10
                lblTotals.Text = "Totals:               " & Str(a) & Str(a1) & Str(a2) & Str(a3) & Str(a4)
            ' Platoons above 15 show the caption with no numbers.
            Case Is > 15
                lblTotals.Text = "Totals:"
            ' Platoons 11 to 15 show the kick coverage, punt coverage, kick return and punt return
            ' sums, in that order.
            Case Else
                lblTotals.Text = "Totals:               " & Str(x1) & Str(x2) & Str(x) & Str(x4)
        End Select

    End Sub
    ''' <summary>
    ''' The handlers only delegate, so the Public Plat routines can also be called directly.
    ''' </summary>
    Private Sub btnOffShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffShort.Click
        PlatOffShort()
    End Sub
    ''' <summary>
    ''' Shows the package in Team.OPackage2 with Platoon 2, so ShowPlatoon uses the rating layout
    ''' and Totals the slot-based sums. The team record is read before the loop because the package
    ''' slots supply the player record numbers, and Totals runs last because it depends on
    ''' PlayerUsed filled by the loop.
    ''' </summary>
    Public Sub PlatOffShort()
        Dim x As Short
        Platoon = 2
        ratings = 0
        lblPlatoon.Text = "2-TE"
        FileGet(TeamNum, Team, TeamCurrentRecord)
        For x = 0 To 10
            Select Case x
                ' Each prefix is three characters wide so the names that follow start at the same
                ' column.
                Case 0 : P(x) = "QB "
                Case 1 : P(x) = "t2 "
                Case 2 : P(x) = "FL "
                Case 3 : P(x) = "t1 "
                Case 4 : P(x) = "FB "
                Case 5 : P(x) = "HB "
                Case 6 : P(x) = "LT "
                Case 7 : P(x) = "LG "
                Case 8 : P(x) = "C  "
                Case 9 : P(x) = "RG "
                Case 10 : P(x) = "RT "
            End Select
            ShowPlatoon(P(x), Team.OPackage2(x), x)
        Next x
        ' ShowTeam is called with the same record number before the totals are computed.
        ShowTeam(TeamCurrentRecord)
        Totals()
    End Sub
    Private Sub btnOffLong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffLong.Click
        PlatOffLong()
    End Sub
    ''' <summary>
    ''' Follows the same sequence as PlatOffShort with Platoon 3, OPackage3 and its own slot labels;
    ''' ratings is not reset here.
    ''' </summary>
    Public Sub PlatOffLong()
        Dim x As Short
        Platoon = 3
        lblPlatoon.Text = "Long"
        FileGet(TeamNum, Team, TeamCurrentRecord)
        For x = 0 To 10
            Select Case x
                Case 0 : P(x) = "QB "
                Case 1 : P(x) = "SE "
                Case 2 : P(x) = "f1 "
                Case 3 : P(x) = "TE "
                Case 4 : P(x) = "f2 "
                Case 5 : P(x) = "HB "
                Case 6 : P(x) = "LT "
                Case 7 : P(x) = "LG "
                Case 8 : P(x) = "C  "
                Case 9 : P(x) = "RG "
                Case 10 : P(x) = "RT "
            End Select
            ShowPlatoon(P(x), Team.OPackage3(x), x)
        Next x
        ShowTeam(TeamCurrentRecord)
        Totals()
    End Sub
    Private Sub btnPro4WR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPro4WR.Click
        PlatOff4WR()
    End Sub
    ''' <summary>
    ''' Platoon 4 reads OPackage4, labelling slots 1 to 4 differently from the other packages.
    ''' </summary>
    Public Sub PlatOff4WR()
        Dim x As Short
        Platoon = 4
        lblPlatoon.Text = "4-WR"
        FileGet(TeamNum, Team, TeamCurrentRecord)
        For x = 0 To 10
            Select Case x
                Case 0 : P(x) = "QB "
                Case 1 : P(x) = "s1 "
                Case 2 : P(x) = "f1 "
                Case 3 : P(x) = "s2 "
                Case 4 : P(x) = "f2 "
                Case 5 : P(x) = "HB "
                Case 6 : P(x) = "LT "
                Case 7 : P(x) = "LG "
                Case 8 : P(x) = "C  "
                Case 9 : P(x) = "RG "
                Case 10 : P(x) = "RT "
            End Select
            ShowPlatoon(P(x), Team.OPackage4(x), x)
        Next x
        ShowTeam(TeamCurrentRecord)
        Totals()
    End Sub
    Private Sub btnOffAce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffAce.Click
        PlatOffAce()
    End Sub
    ''' <summary>
    ''' Platoon 5 reads OPackage5 and uses the same slot labels as PlatOffLong.
    ''' </summary>
    Public Sub PlatOffAce()
        Dim x As Short
        Platoon = 5
        lblPlatoon.Text = "Ace"
        FileGet(TeamNum, Team, TeamCurrentRecord)
        For x = 0 To 10
            Select Case x
                Case 0 : P(x) = "QB "
                Case 1 : P(x) = "SE "
                Case 2 : P(x) = "f1 "
                Case 3 : P(x) = "TE "
                Case 4 : P(x) = "f2 "
                Case 5 : P(x) = "HB "
                Case 6 : P(x) = "LT "
                Case 7 : P(x) = "LG "
                Case 8 : P(x) = "C  "
                Case 9 : P(x) = "RG "
                Case 10 : P(x) = "RT "
            End Select
            ShowPlatoon(P(x), Team.OPackage5(x), x)
        Next x
        ShowTeam(TeamCurrentRecord)
        Totals()
    End Sub
    ''' <summary>
    ''' Delegates to PlatDef344, like the offensive buttons above.
    ''' </summary>
    Private Sub btnDef344_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDef344.Click
        PlatDef344()
    End Sub

End Class
