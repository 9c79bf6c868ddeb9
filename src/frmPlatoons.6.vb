' Shows a team's roster on the platoon form and sets up the offensive Pro Set platoon. ShowTeam
' reads a team record into the shared Team, fills in the header (colors, name, initials, helmet,
' coach, default offense and defense), then either hands off to DisplayPositions or writes one
' summary row to List1 and one stats row to List2 for each roster slot. PlatOffPro sets the shared
' Platoon to 1, rereads the current team, labels the eleven Pro Set slots and passes each to
' ShowPlatoon, then calls ShowTeam and Totals. Both methods depend on shared state set elsewhere:
' the open team and player files, Team, Player, PlayerUsed, PosType, Platoon and
' TeamCurrentRecord.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' x is the team record number and is used only for the FileGet below; later in the method the
    ''' same variable is reused as a loop counter.
    ''' </summary>
    Public Sub ShowTeam(ByVal x As Short)
        Dim ii As Short
        Dim PosIndicator As String
        Dim s As String
        Dim s1 As String
        Dim position1 As String
        Dim position2 As String
        Dim position3 As String
        Dim NoShowPlayer As Integer
        Dim PlayerRow As Short
        s = ""
        s1 = ""
        position1 = ""
        position2 = ""
        position3 = ""
        ' The list's scroll position is saved before clearing, so the same rows stay in view after
        ' the refill at either exit point.
        PlayerRow = List1.TopIndex
        List1.Items.Clear()
        List2.Items.Clear()
        ' Every header field and roster slot below is read from the Team record loaded here.
        FileGet(TeamNum, Team, x)

        lblCurrentTeam.BackColor = ColorTranslator.FromWin32(Team.NewKolor)
        lblCurrentTeam.ForeColor = ColorTranslator.FromWin32(Team.NewKolor2)
        lblCurrentTeam.Text = Trim(Team.TeamName)
        txtTeamInitials.Text = Team.TeamInitials.Trim

        ' Offense codes 0 and 3 both show "Two Back"; any code not listed leaves the combo text
        ' unchanged.
        Select Case Team.InitialOffense
            Case 0, 3
                cboOffense.Text = "Two Back"
            Case 1
                cboOffense.Text = "One Back"
            Case 2 : cboOffense.Text = "2-TE"
            Case 4 : cboOffense.Text = "4-WR"
            Case 5 : cboOffense.Text = "3-WR"
        End Select
        ' The defense code is used directly as the list index, so it must fall within cboDefense's
        ' item range.
        cboDefense.SelectedIndex = Team.InitialDefense
        If TeamCurrentRecord <> 0 Then
            ' The previous image is held so that it can be disposed once a new one replaces it; if
            ' both loads fail, the picture box still holds it and the identity check skips
            ' disposal.
            Dim OldImage As Image = Me.PictureBox1.Image
            Try
                Me.PictureBox1.Image = Image.FromFile(FilePath + Trim(Team.Helmet))
            Catch
                Try
                    Me.PictureBox1.Image = Image.FromFile(FilePath + "helm_tmp.bmp")
                Catch
                End Try
            End Try
            If OldImage IsNot Nothing AndAlso OldImage IsNot Me.PictureBox1.Image Then OldImage.Dispose()
        End If
        ' A coach name whose first character is NUL or a space counts as unset, as in an unfilled
        ' fixed-length record field.
        If Asc(Mid(Team.Coach, 1, 1)) <> 0 And Asc(Mid(Team.Coach, 1, 1)) <> 32 Then
            lblCoach.Text = Team.Coach.Trim
        Else
            lblCoach.Text = "Not Hired"
        End If

        ' Unless PosType is 99, DisplayPositions draws the lists and the method returns early,
        ' skipping the roster loop and the column headers.
        If PosType <> 99 Then
            DisplayPositions(PosType)
            List1.TopIndex = PlayerRow
            Exit Sub
        End If

        ' Each of the 100 slots adds exactly one row to each list, even when empty, so slot ii
        ' always sits at list index ii - 1 (slot 1 is row 0).
        For ii = 1 To 100
            ' A non-zero slot holds a player record number; zero marks an empty slot and Player
            ' keeps whatever was loaded before, so PosIndicator guards every later use.
            If Team.Players(ii) Then
                FileGet(PlayerNum, Player, Team.Players(ii))
                PosIndicator = "Y"
            Else
                PosIndicator = "N"
            End If
            ' A player found among the eleven PlayerUsed entries is flagged so that his row is
            ' prefixed "-►" in place of his first initial.
            If Team.Players(ii) Then
                For x = 0 To 10
                    If PlayerUsed(x) = Team.Players(ii) Then
                        NoShowPlayer = 1
                        Exit For
                    End If
                Next x
            End If
            If PosIndicator = "Y" Then
                If Len(s) > 18 Then
                    s = Mid(s, 1, 18)
                End If
                position1 = Player.Position1.Trim + Spc(Player.Position1.Trim, 3)
                ' When the secondary position is one of the listed codes, it fills the second
                ' column and the third is left blank; otherwise Position2 and Position3 are shown
                ' unless their first character is NUL or a space.
                Select Case Player.SecondaryPosition.Trim
                    Case "P", "K", "QB", "WR", "TE", "RB", "OL" : position2 = Player.SecondaryPosition.Trim + Spc(Player.SecondaryPosition.Trim, 3) : position3 = Space(3)
                    Case Else
                        If Asc(Mid(Player.Position2, 1, 1)) <> 0 And Asc(Mid(Player.Position2, 1, 1)) <> 32 Then
                            position2 = Player.Position2.Trim + Spc(Player.Position2.Trim, 3)
                        Else
                            position2 = Space(3)
                        End If
                        If Asc(Mid(Player.Position3, 1, 1)) <> 0 And Asc(Mid(Player.Position3, 1, 1)) <> 32 Then
                            position3 = Player.Position3.Trim + Spc(Player.Position3.Trim, 3)
                        Else
                            position3 = Space(3)
                        End If
                End Select

                ' The flag is cleared after use, so it applies only to the current slot.
                Select Case NoShowPlayer
                    Case 1, 2
                        ' Platoons 11–15 and 18 show kicking and return columns in place of
                        ' ratings; the header labels at the end test the same set.
                        If Platoon = 11 Or Platoon = 12 Or Platoon = 13 Or Platoon = 14 Or Platoon = 15 Or Platoon = 18 Then
                            s = "-►" & Mid(Player.LastName, 1, 12) & " " & position1 & " " & Trim(Player.KCRating) & Player.KCLetter & " " & Trim(Player.PCRating) & Player.PCLetter & " " & Trim(Player.KRRating) & Player.KRLetter & "-" & Player.KRLong.Trim & " " & Trim(Player.PRRating) & Player.PRLetter.Trim & "-" & Player.PRLong.Trim
                        Else
                            s = "-►" & Mid(Player.LastName, 1, 12) & " " & position1 & " " & position2 & " " & position3 & " " & Player.RatingX(0).ToString & " " & Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & Player.Injury
                        End If
                        NoShowPlayer = 0
                    Case Else
                        If Platoon = 11 Or Platoon = 12 Or Platoon = 13 Or Platoon = 14 Or Platoon = 15 Or Platoon = 18 Then
                            s = Mid(Player.FirstName, 1, 1) & "." & Mid(Player.LastName, 1, 12) & " " & position1 & " " & Trim(Player.KCRating) & Player.KCLetter & " " & Trim(Player.PCRating) & Player.PCLetter & " " & Trim(Player.KRRating) & Player.KRLetter & "-" & Player.KRLong.Trim & " " & Trim(Player.PRRating) & Player.PRLetter.Trim & "-" & Player.PRLong.Trim
                        Else
                            s = Mid(Player.FirstName, 1, 1) & "." & Mid(Player.LastName, 1, 12) & " " & position1 & " " & position2 & " " & position3 & " " & Player.RatingX(0).ToString & " " & Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & Player.Injury
                        End If
                End Select
                ' s1 is the List2 detail row: uniform, full name and primary position, followed by
                ' season stats chosen by that position.
                s1 = Player.Uniform.Trim + " " + Player.FirstName.Trim + " " + Player.LastName.Trim + " " + Player.Position1.Trim + " "
                Select Case Player.Position1.Trim
                    Case "DT", "DE", "CB", "S", "LB", "DB", "DT"
                        s1 = s1 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " TK-" & Player.DefStats(1).ToString & " SK-" & Player.DefStats(11).ToString & " PD-" & Player.DefStats(12).ToString & " Int-" & Player.DefStats(4).ToString
                    Case "T", "G", "C"
                        s1 = s1 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString
                    Case "QB"
                        ' The completion percentage is guarded against zero attempts; for example,
                        ' 20 completions on 25 attempts gives 80, which formats as "80.0%".
                        s1 = s1 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Att-" & Player.PassStats(1).ToString & " Pct-" & Format(If(Player.PassStats(1) = 0, 0.0, Player.PassStats(2) / Player.PassStats(1) * 100), "00.0") & "% Yds-" & Player.PassStats(3).ToString & " TDs-" & Player.PassStats(4).ToString & " Ints-" & Player.PassStats(5).ToString & " Rat-" & Player.PassStats(8).ToString
                    Case "RB"
                        ' Averages divide yards by attempts or catches, with zero when the count
                        ' is 0; for example, 90 yards on 20 carries shows "4.5".
                        s1 = s1 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Att-" & Player.RushStats(1).ToString & " Yds-" & Player.RushStats(2).ToString & " Avg-" & Format(If(Player.RushStats(1) = 0, 0.0, Player.RushStats(2) / Player.RushStats(1)), "0.0") & " TDs-" & Player.RushStats(4).ToString & " Rec-" & Player.RecStats(1).ToString & " Yds-" & Player.RecStats(2).ToString & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") & " TDs-" & Player.RecStats(4).ToString
                    Case "WR", "TE"
                        s1 = s1 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Rec-" & Player.RecStats(1).ToString & " Yds-" & Player.RecStats(2).ToString & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") & " TDs-" & Player.RecStats(4).ToString
                    Case "K"
                        ' Field goals made add up the odd KickStats indices 5 through 13, and
                        ' attempts add up the even indices 6 through 14.
                        s1 = s1 & "G-" & Player.GeneralStats(1).ToString & " FGM-" & (Player.KickStats(5) + Player.KickStats(7) + Player.KickStats(9) + Player.KickStats(11) + Player.KickStats(13)).ToString & " FGA-" & (Player.KickStats(6) + Player.KickStats(8) + Player.KickStats(10) + Player.KickStats(12) + Player.KickStats(14)).ToString & " Lng-" & Player.KickStats(3).ToString
                    Case "P"
                        s1 = s1 & "G-" & Player.GeneralStats(1).ToString & " Punts-" & Player.PuntStats(1).ToString & " Avg-" & Format(If(Player.PuntStats(1) = 0, 0.0, Player.PuntStats(2) / Player.PuntStats(1)), "0.0")
                End Select
            Else
                s = ""
                s1 = ""
            End If
            ' The PFF figures are added only for an occupied slot under IDCode "MASTER60"; an
            ' empty slot selects "" and falls through to Case Else.
            Select Case If(PosIndicator = "Y", UpdateBritero.Updat.IDCode.Trim, "")
                Case "MASTER60"
                    s1 = s1 & " " & CInt(Player.PFFStats(1)) & ","
                    Select Case TheStuff.Trim2(Player.Position1)
                        Case "T", "G", "C", "QB", "RB", "WR", "TE"
                            ' Offensive positions get "OFF:" with snap counts 0–7, each non-zero
                            ' one followed by PFFStats2 17/18. All other positions get "def:" with
                            ' counts 10–15 and 19/20/21.
                            s = s & " OFF:" & Player.PFFStats(1).ToString & ">" & Space(5 - Len(Player.PFFStats(1).ToString))
                            For x = 0 To 7
                                If Player.PFFStats2(x) = 0 Then
                                    s = s & Player.PFFStats2(x).ToString & "~"
                                Else
                                    s = s & Player.PFFStats2(x).ToString & "(" & Player.PFFStats2(17).ToString & "/" & Player.PFFStats2(18).ToString & ")~"
                                End If
                            Next
                        Case Else
                            s = s & "  def:" & Player.PFFStats(1).ToString & ">" & Space(5 - Len(Player.PFFStats(1).ToString))
                            For x = 10 To 15
                                If Player.PFFStats2(x) = 0 Then
                                    s = s & Player.PFFStats2(x).ToString & "~"
                                Else
                                    s = s & Player.PFFStats2(x).ToString & "(" & Player.PFFStats2(19).ToString & "/" & Player.PFFStats2(20).ToString & "/" & Player.PFFStats2(21).ToString & ")~"
                                End If
                            Next
                    End Select
                    ' Unlike the List1 row, the List2 row always carries both the offensive and
                    ' defensive snap sets, separated by " - ".
                    For x = 0 To 7
                        If Player.PFFStats2(x) = 0 Then
                            s1 = s1 & Player.PFFStats2(x).ToString & "~"
                        Else
                            s1 = s1 & Player.PFFStats2(x).ToString & "(" & Player.PFFStats2(17).ToString & "/" & Player.PFFStats2(18).ToString & ")~"
                        End If
                    Next
                    s1 = s1 & " - "
                    For x = 10 To 15
                        If Player.PFFStats2(x) = 0 Then
                            s1 = s1 & Player.PFFStats2(x).ToString & "~"
                        Else
                            s1 = s1 & Player.PFFStats2(x).ToString & "(" & Player.PFFStats2(19).ToString & "/" & Player.PFFStats2(20).ToString & "/" & Player.PFFStats2(21).ToString & ")~"
                        End If
                    Next
                Case Else
            End Select

            List1.Items.Add(s)
            List2.Items.Add(s1)
        Next ii

        lblCoach.ForeColor = ColorTranslator.FromWin32(Team.NewKolor)
        ' The header text changes to match the row layout chosen above for the same platoon
        ' numbers and IDCode.
        If Platoon = 11 Or Platoon = 12 Or Platoon = 13 Or Platoon = 14 Or Platoon = 15 Or Platoon = 18 Then
            Me.Label1.Text = "Name                   Pos     KC PC KR-Lg PR-Lg"
            Me.Label2.Text = "Name                      Pos     KC PC KR-Lg PR-Lg"
        Else
            Select Case UpdateBritero.Updat.IDCode.Trim
                Case "MASTER60"
                    Me.Label1.Text = "Name                            Pos      x  A  B  C  D  E  Inj" + vbCrLf + "  PFF  Snaps>QB,WR,TE,HB,FB,T,G,C - DE,DT,OLB,ILB,CB,S (Pass/Run/Cov-Rsh)"
                Case Else
                    Me.Label1.Text = "Name                      Pos          x  A  B  C  D  E  Inj"
            End Select
            Me.Label2.Text = "Name                          Pos           x  A  B  C  D  E  Inj"
        End If

        ' Restoring the saved scroll position keeps the user's place after the lists are rebuilt.
        List1.TopIndex = PlayerRow

    End Sub
    ''' <summary>
    ''' The button sets the platoon caption and then builds the Pro Set lineup.
    ''' </summary>
    Private Sub btnOffProSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOffProSet.Click
        Me.lblPlatoon.Text = "Pro Set"

        PlatOffPro()
    End Sub
    Public Sub PlatOffPro()
        Dim pos As Short
        Dim s As Short
        ' Platoon 1 selects the offensive Pro Set, and ratings is reset before the slots are
        ' drawn.
        Platoon = 1
        ratings = 0


        ' The current team is reread here so that OPackage1 is read from the stored record;
        ' ShowTeam reads the same record again afterwards.
        FileGet(TeamNum, Team, TeamCurrentRecord)

        ' The eleven slots 0–10 each take their player entry from OPackage1 and a fixed
        ' three-character label held in P.
        For pos = 0 To 10
            s = Team.OPackage1(pos)
            Select Case pos
                Case 0
                    P(pos) = "QB "
                Case 1
                    P(pos) = "SE "
                Case 2
                    P(pos) = "FL "
                Case 3
                    P(pos) = "TE "
                Case 4
                    P(pos) = "FB "
                Case 5
                    P(pos) = "HB "
                Case 6
                    P(pos) = "LT "
                Case 7
                    P(pos) = "LG "
                Case 8
                    P(pos) = "C  "
                Case 9
                    P(pos) = "RG "
                Case 10
                    P(pos) = "RT "
            End Select

            ' ShowPlatoon receives the slot label, the package entry and the slot index.
            ShowPlatoon(P(pos), s, pos)
        Next pos

        ' After the platoon is drawn, the roster lists are rebuilt and Totals runs last.
        ShowTeam(CType(TeamCurrentRecord, Short))
        Totals()
    End Sub

End Class
