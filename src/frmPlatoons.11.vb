' Fills the platoon form's two list boxes with one position group at a time. DisplayPositions
' reads each of the team's 100 roster slots from the player file and keeps players whose primary
' position matches the chosen group. For each kept player it builds a ratings line for List1 and a
' season-stats line for List2. Both lists get one row per slot, blank when the slot is skipped, so
' a row index plus one is the Team.Players slot. Column headers depend on the shared Platoon value
' and the update ID code, and the ten button handlers only pass a group code from 0 to 9.
Option Strict Off
Option Explicit On
Partial Public Class frmPlatoons
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both lists for group x and stores x in the shared PosType. Codes 0 to 9 are the
    ''' offensive line, QB, RB, WR, TE, defensive line, LB, DB, punter and kicker; any other code
    ''' matches no one and leaves 100 blank rows. Platoon values 11 to 15 and 18 switch the ratings
    ''' line to kicking and return ratings, and every other value shows the lettered ratings and
    ''' injury.
    ''' </summary>
    Public Sub DisplayPositions(ByVal x As Short)
        List1.Items.Clear()
        List2.Items.Clear()
        PosType = x
        ' Slots run 1 to 100. A zero slot holds no player but still produces an empty row, so row
        ' positions stay aligned with slot numbers.
        For i As Short = 1 To 100
            Dim NPosition As String = "N"
            Dim PlatString, PlatString2, Position1, Position2 As String
            Dim USED As Short = 0
            If Team.Players(i) <> 0 Then
                ' The slot value is used as the record number in file PlayerNum, which loads the
                ' shared Player structure that everything below reads.
                FileGet(PlayerNum, Player, Team.Players(i))

                ' Position1 is trimmed before matching so padding in the stored field does not
                ' stop a match. A group may accept several codes, for example "T", "G", "C" or
                ' "OL" for group 0.
                SELECT_CASE: Select Case x
                    Case 0 : If Trim(Player.Position1) = "T" Or Trim(Player.Position1) = "G" Or Trim(Player.Position1) = "C" Or Trim(Player.Position1) = "OL" Then NPosition = "Y"
                    Case 1 : If Trim(Player.Position1) = "QB" Then NPosition = "Y"
                    Case 2 : If Trim(Player.Position1) = "RB" Then NPosition = "Y"
                    Case 3 : If Trim(Player.Position1) = "WR" Then NPosition = "Y"
                    Case 4 : If Trim(Player.Position1) = "TE" Then NPosition = "Y"
                    Case 5 : If Trim(Player.Position1) = "DE" Or Trim(Player.Position1) = "DT" Or Trim(Player.Position1) = "DL" Then NPosition = "Y"
                    Case 6 : If Trim(Player.Position1) = "LB" Then NPosition = "Y"
                    Case 7 : If Trim(Player.Position1) = "CB" Or Trim(Player.Position1) = "S" Or Trim(Player.Position1) = "DB" Then NPosition = "Y"
                    Case 8 : If Trim(Player.Position1) = "P" Then NPosition = "Y"
                    Case 9 : If Trim(Player.Position1) = "K" Then NPosition = "Y"
                    Case Else
                End Select
            Else
                NPosition = "N"
            End If
            ' A player found among the eleven PlayerUsed entries (indexes 0 to 10) is flagged as
            ' in use. The check runs for every nonzero slot but only changes the row when the
            ' player is in the chosen group.
            SELECT_NPosition: If Team.Players(i) <> 0 Then
                For J As Short = 0 To 10
                    If PlayerUsed(J) = Team.Players(i) Then
                        USED = 1
                        Exit For
                    End If
                Next
            End If

            If NPosition = "Y" Then
                'String


                If Val(Asc(Mid(Player.Position1, 1, 1))) = 0 Then
                    Position1 = "   "
                Else
                    Position1 = Player.Position1
                End If

                If Val(Asc(Mid(Player.Position2, 1, 1))) = 0 Then
                    Position2 = "   "
                Else
                    Position2 = Player.Position2
                End If

                ' Players already in use get a leading "-►" marker and no first initial, while
                ' others get the initial and a period, e.g. "J.Smith". Last names are cut to 12
                ' characters in both cases.
                Select Case USED
                    Case Is = 1, 2
                        ' Kicking platoons show kick, punt, kick-return and punt-return ratings
                        ' with their letters, and each return rating is followed by a hyphen and
                        ' its long value. Other platoons show Position2, element 0 of each of the
                        ' six rating arrays, and Injury.
                        If Platoon = 11 Or Platoon = 12 Or Platoon = 13 Or Platoon = 14 Or _
                            Platoon = 15 Or Platoon = 18 Then
                            PlatString = "-►" & Mid(Player.LastName, 1, 12) & " " & Position1 & " " & _
                            Trim(Player.KCRating) & Player.KCLetter & " " & _
                            Trim(Player.PCRating) & Player.PCLetter & " " & _
                            Trim(Player.KRRating) & Player.KRLetter & "-" & Player.KRLong.Trim & " " & _
                            Trim(Player.PRRating) & Player.PRLetter.Trim & "-" & Player.PRLong.Trim
                        Else
                            PlatString = "-►" & Mid(Player.LastName, 1, 12) & " " & Position1 & " " & _
                            Position2 & " " & _
                            Player.RatingX(0).ToString & " " & _
                            Player.RatingA(0).ToString & " " & _
                            Player.RatingB(0).ToString & " " & _
                            Player.RatingC(0).ToString & " " & _
                            Player.RatingD(0).ToString & " " & _
                            Player.RatingE(0).ToString & " " & _
                            Player.Injury
                        End If
                        USED = 0
                    Case Else
                        If Platoon = 11 Or Platoon = 12 Or Platoon = 13 Or Platoon = 14 Or _
                            Platoon = 15 Or Platoon = 18 Then
                            PlatString = Mid(Player.FirstName, 1, 1) & "." & _
                            Mid(Player.LastName, 1, 12) & " " & Position1 & " " & _
                            Trim(Player.KCRating) & Player.KCLetter & " " & _
                            Trim(Player.PCRating) & Player.PCLetter & " " & _
                            Trim(Player.KRRating) & Player.KRLetter & "-" & Player.KRLong.Trim & " " & _
                            Trim(Player.PRRating) & Player.PRLetter.Trim & "-" & Player.PRLong.Trim
                        Else
                            PlatString = Mid(Player.FirstName, 1, 1) & "." & _
                            Mid(Player.LastName, 1, 12) & " " & Position1 & " " & _
                            Position2 & " " & _
                            Player.RatingX(0).ToString & " " & _
                            Player.RatingA(0).ToString & " " & _
                            Player.RatingB(0).ToString & " " & _
                            Player.RatingC(0).ToString & " " & _
                            Player.RatingD(0).ToString & " " & _
                            Player.RatingE(0).ToString & " " & _
                            Player.Injury
                        End If
                End Select

' The stats line always starts with uniform, full name and primary position. Season stats are then
' chosen by that position, and codes not listed below, such as "OL" or "DE" variants outside the
' list, get none.
CONTINUE_INPUT: PlatString2 = Player.Uniform.Trim & " " & Player.FirstName.Trim & " " & Player.LastName.Trim & " " & Player.Position1.Trim & " "

                SELECT_STATS: Select Case Player.Position1.Trim
                    Case "DT", "DE", "CB", "S", "LB", "DB", "DL" 'defensive
                        PlatString2 = PlatString2 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " TK-" & Player.DefStats(1).ToString & " SK-" & _
                        Player.DefStats(11).ToString & " PD-" & Player.DefStats(12).ToString & " Int-" & Player.DefStats(4).ToString
                    Case "T", "G", "C"
                        'offense
                        PlatString2 = PlatString2 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString

                    Case "QB"
                        ' Completion percentage is PassStats(2) over PassStats(1) times 100, with
                        ' 0.0 when there are no attempts. For example, 160 of 250 gives 64 and
                        ' formats as "64.0".
                        PlatString2 = PlatString2 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Att-" & _
                        Player.PassStats(1).ToString & " Pct-" & Format(If(Player.PassStats(1) = 0, 0.0, Player.PassStats(2) / Player.PassStats(1) * 100), "00.0") & _
                        "% Yds-" & Player.PassStats(3).ToString & " TDs-" & Player.PassStats(4).ToString & " Ints-" & Player.PassStats(5).ToString & _
                        " Rat-" & Player.PassStats(8).ToString
                    Case "RB"
                        ' Rushing average is RushStats(2) divided by RushStats(1), e.g. 1000 yards
                        ' on 250 carries shows "4.0". The receiving average beside it falls back
                        ' to 0.0 when there are no receptions.
                        PlatString2 = PlatString2 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Att-" & _
                        Player.RushStats(1).ToString & " Yds-" & Player.RushStats(2).ToString & " Avg-" & Format(Player.RushStats(2) / _
                        Player.RushStats(1), "0.0") & " TDs-" & Player.RushStats(4).ToString & " Rec-" & Player.RecStats(1).ToString & " Yds-" & _
                        Player.RecStats(2).ToString & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") & " TDs-" & Player.RecStats(4).ToString

                    Case "WR", "TE"
                        PlatString2 = PlatString2 & "G-" & Player.GeneralStats(1).ToString & " GS-" & Player.GeneralStats(2).ToString & " Rec-" & _
                        Player.RecStats(1).ToString & " Yds-" & Player.RecStats(2).ToString & " Avg-" & Format(If(Player.RecStats(1) = 0, 0.0, Player.RecStats(2) / Player.RecStats(1)), "0.0") & " TDs-" & Player.RecStats(4).ToString

                    Case "K"
                        ' Field goals made sum the odd KickStats indexes 5 through 13, and
                        ' attempts sum the even indexes 6 through 14, so each made count sits just
                        ' before its attempt count.
                        PlatString2 = PlatString2 & "G-" & Player.GeneralStats(1).ToString & " FGM-" & (Player.KickStats(5) + Player.KickStats(7) + _
                        Player.KickStats(9) + Player.KickStats(11) + Player.KickStats(13)).ToString & " FGA-" & (Player.KickStats(6) + Player.KickStats(8) + _
                        Player.KickStats(10) + Player.KickStats(12) + Player.KickStats(14)).ToString & " Lng-" & Player.KickStats(3).ToString
                    Case "P"
                        ' Punt average is PuntStats(2) over PuntStats(1), shown as 0.0 when there
                        ' are no punts.
                        PlatString2 = PlatString2 & "G-" & Player.GeneralStats(1).ToString & " Punts-" & _
                        Player.PuntStats(1).ToString & " Avg-" & Format(If(Player.PuntStats(1) = 0, 0.0, Player.PuntStats(2) / Player.PuntStats(1)), "0.0")

                End Select
                ' The extra PFF columns are added only when the update ID code trims to
                ' "MASTER60"; any other code leaves both lines as built above.
                Select Case UpdateBritero.Updat.IDCode.Trim
                    Case "MASTER60"
                        PlatString2 = PlatString2 & " " & Player.PFFStats(1) & ","
                        Select Case TheStuff.Trim2(Player.Position1)
                            Case "T", "G", "C", "QB", "RB", "WR", "TE"
                                ' Offensive positions append PFFStats(1) padded with spaces to
                                ' five characters, then PFFStats2 entries 0 to 7, each ending in
                                ' "~". A nonzero entry also shows entries 17 and 18 in
                                ' parentheses. For example, a value of 72 gives "OFF:72>" followed
                                ' by three spaces.
                                PlatString = PlatString & " OFF:" & Player.PFFStats(1).ToString & ">" & Space(5 - Len(Player.PFFStats(1).ToString))
                                For J As Short = 0 To 7
                                    If Player.PFFStats2(J) = 0 Then
                                        PlatString = PlatString & Player.PFFStats2(J).ToString & "~"
                                    Else
                                        PlatString = PlatString & Player.PFFStats2(J).ToString & "(" & Player.PFFStats2(17).ToString & "/" & Player.PFFStats2(18).ToString & ")~"
                                    End If
                                Next J
                            Case Else
                                ' Every position outside the offensive list uses the defensive
                                ' set. That set is entries 10 to 15, with entries 19, 20 and 21 in
                                ' parentheses when the entry is nonzero.
                                PlatString = PlatString & "  def:" & Player.PFFStats(1).ToString & ">" & Space(5 - Len(Player.PFFStats(1).ToString))
                                For J As Short = 10 To 15
                                    If Player.PFFStats2(J) = 0 Then
                                        PlatString = PlatString & Player.PFFStats2(J).ToString & "~"
                                    Else
                                        PlatString = PlatString & Player.PFFStats2(J).ToString & "(" & Player.PFFStats2(19).ToString & "/" & Player.PFFStats2(20).ToString & "/" & _
                                        Player.PFFStats2(21).ToString & ")~"
                                    End If

                                Next J

                        End Select

                        ' List2 gets both the offensive and the defensive snap sets, separated by
                        ' " - ", whatever the position.
                        For J As Short = 0 To 7
                            If Player.PFFStats2(J) = 0 Then
                                PlatString2 = PlatString2 & Player.PFFStats2(J).ToString & "~"
                            Else
                                PlatString2 = PlatString2 & Player.PFFStats2(J).ToString & "(" & Player.PFFStats2(17).ToString & "/" & Player.PFFStats2(18).ToString & ")~"
                            End If
                        Next J

                        PlatString2 = PlatString2 & " - "

                        For J As Short = 10 To 15
                            If Player.PFFStats2(J) = 0 Then
                                PlatString2 = PlatString2 & Player.PFFStats2(J).ToString & "~"
                            Else
                                PlatString2 = PlatString2 & Player.PFFStats2(J).ToString & "(" & Player.PFFStats2(19).ToString & "/" & Player.PFFStats2(20).ToString & "/" & _
                                Player.PFFStats2(21).ToString & ")~"
                            End If

                        Next J

                End Select
            Else
                ' Both strings are declared inside the loop without an initializer, and Visual
                ' Basic keeps such locals across iterations. Blanking them stops the previous
                ' player's lines from repeating in a skipped slot's row.
                PlatString = ""
                PlatString2 = ""
            End If

            List1.Items.Add(PlatString)
            List2.Items.Add(PlatString2)
        Next
        If Platoon = 11 Or Platoon = 12 Or Platoon = 13 Or Platoon = 14 Or _
                    Platoon = 15 Or Platoon = 18 Then
            ' Header spacing is set to sit over the fixed-width fields built above, and kicking
            ' platoons use the same layout for both labels.
            Label1.Text = "Name                   Pos     KC PC KR-Lg PR-Lg"
            Label2.Text = "Name                      Pos     KC PC KR-Lg PR-Lg"
        Else
            Select Case UpdateBritero.Updat.IDCode.Trim()
                Case "MASTER60"
                    ' With MASTER60, List1's header gains a second line naming the snap columns.
                    ' List2's header text stays the same either way.
                    Label1.Text = "Name                            Pos      x  A  B  C  D  E  Inj" & vbNewLine & _
                                  "  PFF  Snaps>QB,WR,TE,HB,FB,T,G,C - DE,DT,OLB,ILB,CB,S (Pass/Run)"

                Case Else
                    Label1.Text = "Name                      Pos          x  A  B  C  D  E  Inj"
            End Select

            Label2.Text = "Name                          Pos           x  A  B  C  D  E  Inj"
        End If
        ' Index 1 is the second row, which belongs to roster slot 2. It is selected even when that
        ' row is blank, and it always exists because 100 rows were just added.
        List1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Each of the ten buttons passes one fixed group code, from 0 for the offensive line to 9 for
    ''' kickers, matching the cases in DisplayPositions.
    ''' </summary>
    Private Sub btnOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOL.Click
        DisplayPositions(0)
    End Sub

    Private Sub btnQB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQB.Click
        DisplayPositions(1)
    End Sub

    Private Sub btnRB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRB.Click
        DisplayPositions(2)
    End Sub

    Private Sub btnWR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWR.Click
        DisplayPositions(3)
    End Sub

    Private Sub btnTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTE.Click
        DisplayPositions(4)
    End Sub

    Private Sub btnDL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDL.Click
        DisplayPositions(5)
    End Sub

    Private Sub btnLB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB.Click
        DisplayPositions(6)
    End Sub

    Private Sub btnDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDB.Click
        DisplayPositions(7)
    End Sub

    Private Sub btnP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP.Click
        DisplayPositions(8)
    End Sub

    Private Sub btnK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK.Click
        DisplayPositions(9)
    End Sub

End Class
