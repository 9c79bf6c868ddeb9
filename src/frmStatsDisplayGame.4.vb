' Builds the game's scoring report from the play-by-play XML held in xmlStats. ScoringX reads the
' PLAYDATA elements twice in document order and stops at the first index that has no element. The
' first pass turns each play's FIRSTDOWN and FGRESULT codes into points per team per quarter. The
' second pass writes one text line per scoring play. Both passes decide the team by comparing each
' play's POSSESSION text with txtHome.Text or txtVisitor.Text, so those boxes must hold exactly
' the names used in the XML. The score labels come from the first pass, and the finished table and
' play list are appended to txtStats.
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs xmlStats loaded and the team text boxes filled before it runs. It writes to the score
    ''' labels, the VisitTeamS and HomeTeamS fields and txtStats, and shows a wait cursor while it
    ''' works.
    ''' </summary>
    Sub ScoringX()

        ' Home and visitor point totals, one pair per quarter, filled by the Select Case below in
        ' the order 1 to 4.
        Dim HFTTEmp, VFTTEmp, HSTTemp, VSTTemp, HTHTemp, VTHTemp As Short
        Dim HLSTemp, VLSTemp As Short
        ' SFVTemp is the visitor total for any quarter value other than 1 to 4, which is shown in
        ' the OT column.
        Dim TDVTemp, SFVTemp As Short
        ' HXPTemp holds the current play's points for the team in possession and TDVTemp those for
        ' its opponent; both are cleared after every play. DXPTemp is the home OT total.
        Dim HXPTemp, DXPTemp As Short
        ' Last quarter that got a header in the second pass. Starting at 0 means any nonzero
        ' quarter on the first play produces a header.
        Dim LQTemp As Short = 0
        Dim StatsLine, Tempx, Temp1, Temp3, Temp4 As String
        ' H carries one play's visitor points and V its home points, as assigned where POSSESSION
        ' is tested. H1 and V1 are the game totals.
        Dim H, V, J, H1, V1 As Short
        StatsLine = "Scoring" & vbCrLf

        ' Shows txtStats and hides txtStats2 so the report appears in the box it is written to.
        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False

        ' Plays are addressed with 1-based XPath indexes. Once J passes the last PLAYDATA,
        ' SelectSingleNode returns Nothing, reading InnerText throws, and the Catch ends the loop.
        ' A play that lacks any child element read here ends the loop the same way, so later plays
        ' are not counted.
        J = 0
        Do
            J = J + 1
            Try
                Temp1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FIRSTDOWN").InnerText.Trim
                If Temp1 = "TD" Then

                    ' A touchdown with no punter and no interception, fumble or blocked-kick turnover
                    ' scores for the team in possession (HXPTemp). Other touchdowns, such as punt
                    ' returns and I/F/BL returns, score for the opponent (TDVTemp).
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PUNTER").InnerText.Trim = "" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim <> "I" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim <> "F" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim <> "BL" Then
                        HXPTemp = 6
                    Else
                        TDVTemp = 6
                    End If
                ElseIf Temp1 = "2P" Then
                    ' A successful two-point try scores for the team in possession.
                    HXPTemp = 2
                ElseIf Temp1 = "SF" Then
                    ' A safety counts against the team in possession, so its 2 points go to the
                    ' opponent.
                    TDVTemp = 2
                Else
                    ' Only plays without a TD, 2P or SF code reach FGRESULT. XG scores 1 and FG
                    ' scores 3; any other code, including XN, scores nothing.
                    Temp3 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGRESULT").InnerText.Trim
                    If Temp3 = "XG" Then
                        HXPTemp = 1
                    ElseIf Temp3 = "FG" Then
                        HXPTemp = 3
                    Else
                        HXPTemp = 0
                    End If
                End If
                ' Maps points relative to possession onto home and visitor. Example: a visitor
                ' touchdown sets HXPTemp to 6; POSSESSION differs from txtHome.Text, so H = 6 and
                ' the visitor column gains 6. A safety while home has the ball sets TDVTemp to 2,
                ' giving H = 2 for the visitor. Any POSSESSION value other than the home name
                ' counts as the visitor.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/POSSESSION").InnerText.Trim = txtHome.Text Then
                    V = HXPTemp
                    H = TDVTemp
                Else
                    H = HXPTemp
                    V = TDVTemp
                End If
                Temp4 = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/QUARTER").InnerText.Trim
                ' Temp4 is a String tested against Integer cases, so the text is converted to a
                ' number for the match. Quarters 1 to 4 fill their own columns and every other
                ' number lands in the OT pair. A quarter that is not numeric raises a conversion
                ' error, which the Catch handles like the end of the data.
                Select Case Temp4
                    Case 1
                        HFTTemp = HFTTemp + V
                        VFTTemp = VFTTEmp + H
                    Case 2
                        HSTTemp = HSTTEmp + V
                        VSTTemp = VSTTEmp + H
                    Case 3
                        HTHTemp = HTHTEmp + V
                        VTHTemp = VTHTEmp + H
                    Case 4
                        HLSTemp = HLSTEmp + V
                        VLSTemp = VLSTEmp + H
                    Case Else
                        DXPTemp = DXPTEmp + V
                        SFVTemp = SFVTEmp + H
                End Select

                ' Each branch above sets only one of HXPTemp and TDVTemp, so both must be cleared
                ' here. Without this, a field goal after a safety would carry the safety's 2
                ' points into that play.
                V = 0
                H = 0
                HXPTemp = 0
                TDVTemp = 0
            Catch
                Exit Do
            End Try

        Loop

        ' Game totals are the sum of the five columns; for example quarters 7, 0, 10 and 3 with no
        ' OT give 20.
        H1 = HFTTemp + HSTTemp + HTHTemp + HLSTemp + DXPTemp
        V1 = VFTTemp + VSTTemp + VTHTemp + VLSTemp + SFVTemp

        ' The labels take the team names from the XML's HOMETEAMS and VISITTEAMS elements, while
        ' the table and all scoring lines use the text boxes. These reads sit outside any Try, so
        ' a missing element raises an error from the Sub.
        lblVisit.Text = xmlStats.SelectSingleNode("/STATSDATA/VISITTEAMS").InnerText.Trim
        lblHome.Text = xmlStats.SelectSingleNode("/STATSDATA/HOMETEAMS").InnerText.Trim
        ' The Short totals are converted implicitly to label text.
        lblVScore.Text = V1
        lblHScore.Text = H1

        VisitTeamS = lblVisit.Text
        HomeTeamS = lblHome.Text

        ' Header row: a 30-character name column, then six-character columns, since each heading
        ' plus its five spaces takes six characters.
        StatsLine = StatsLine & Space(30) & "1" & Space(5) & "2" & Space(5) & "3" & Space(5) & "4" & Space(5) & "OT" & Space(5) & "Total" & vbCrLf
        ' Str puts a leading space before a non-negative number, and 5 minus the digit count of
        ' spaces follows it, so each cell is six characters: 14 becomes a space, 14, then three
        ' spaces. The name is padded with Space(30 - Len), so names must be at most 30 characters,
        ' because Space raises an ArgumentException on a negative count.
        StatsLine = StatsLine & txtVisitor.Text & Space(30 - Len(txtVisitor.Text)) & Str(VFTTemp) & Space(5 - Len(VFTTemp.ToString)) & Str(VSTTemp) & Space(5 - Len(VSTTemp.ToString)) & Str(VTHTemp) & Space(5 - Len(VTHTemp.ToString)) & Str(VLSTemp) & Space(5 - Len(VLSTemp.ToString)) & Str(SFVTemp) & Space(5 - Len(SFVTemp.ToString)) & Str(V1) & vbCrLf
        ' Home row, built the same way from the home quarter totals, with DXPTemp in the OT
        ' column.
        StatsLine = StatsLine & txtHome.Text & Space(30 - Len(txtHome.Text)) & Str(HFTTEmp) & Space(5 - Len(HFTTEmp.ToString)) & Str(HSTTEmp) & Space(5 - Len(HSTTEmp.ToString)) & Str(HTHTEmp) & Space(5 - Len(HTHTEmp.ToString)) & Str(HLSTEmp) & Space(5 - Len(HLSTEmp.ToString)) & Str(DXPTEmp) & Space(5 - Len(DXPTEmp.ToString)) & Str(H1) & vbCrLf
        StatsLine = StatsLine & vbCrLf

        ' The second pass walks the same plays and ends the same way. Each block below tests the
        ' play on its own rather than as part of an Else chain, so one play can add lines from
        ' more than one block.
        J = 0
        Do
            J = J + 1
            Try
                ' Val returns 0 for text that does not begin with a number. A header is written
                ' whenever the numeric quarter changes: plays in quarters 1, 1 and 2 give headers
                ' before the first and third plays.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/QUARTER").InnerText.Trim()) <> LQTemp Then
                    StatsLine = StatsLine & "Quarter " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/QUARTER").InnerText.Trim() & "  Scoring" & vbCrLf
                    LQTemp = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/QUARTER").InnerText.Trim())
                End If
                ' Touchdowns with an empty TURNOVER are described by PLAYTYPE. R or D is written
                ' as a run, P, S, M or L as a pass, K as a kickoff return and U as a punt return.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FIRSTDOWN").InnerText.Trim = "TD" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim = "" Then
                    ' Home has the ball: runs, passes and kickoff returns name the home team, but
                    ' a U touchdown names the visitor, the team not in possession.
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/POSSESSION").InnerText.Trim = txtHome.Text Then
                        Tempx = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAYTYPE").InnerText.Trim
                        If Tempx = "R" Or Tempx = "D" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/BALLCARRIER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RUNRESULT").InnerText.Trim() & " Run " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "P" Or Tempx = "S" Or Tempx = "M" Or Tempx = "L" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RECEIVER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSRESULT").InnerText.Trim() & " Pass from " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "K" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KORETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KORETURNRESULT").InnerText.Trim() & " Kickoff Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "U" Then
                            ' The player shown is the one in PUNTER, and the yardage comes from
                            ' PTRETURNRESULT.
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PUNTER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PTRETURNRESULT").InnerText.Trim() & " Punt Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        End If
                    Else
                        ' Same cases for any POSSESSION value other than the home name. Here a U
                        ' touchdown is credited to the home team.
                        Tempx = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAYTYPE").InnerText.Trim
                        If Tempx = "R" Or Tempx = "D" Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/BALLCARRIER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RUNRESULT").InnerText.Trim() & " Run " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "P" Or Tempx = "S" Or Tempx = "M" Or Tempx = "L" Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RECEIVER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSRESULT").InnerText.Trim() & " Pass from " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "K" Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KORETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KORETURNRESULT").InnerText.Trim() & " Kickoff Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "U" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PUNTER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PTRETURNRESULT").InnerText.Trim() & " Punt Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        End If
                    End If
                End If
                ' Return touchdowns after an interception, fumble or blocked kick go to the team
                ' without possession, naming RETURNER and RETURNRESULT. AndAlso means TURNOVER is
                ' read only for TD plays.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FIRSTDOWN").InnerText.Trim = "TD" AndAlso (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim = "I" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim = "F" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim = "BL") Then
                    ' This test is against txtVisitor.Text: visitor possession credits home and
                    ' any other value credits the visitor. The attribution therefore matches the
                    ' first pass only when POSSESSION equals one of the two names.
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/POSSESSION").InnerText.Trim = txtVisitor.Text Then
                        Tempx = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim
                        If Tempx = "I" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNRESULT").InnerText.Trim() & " Interception Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "F" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNRESULT").InnerText.Trim() & " Fumble Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "BL" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNRESULT").InnerText.Trim() & " Blocked Kick Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        End If
                    Else
                        Tempx = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TURNOVER").InnerText.Trim
                        If Tempx = "I" Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNRESULT").InnerText.Trim() & " Interception Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "F" Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNRESULT").InnerText.Trim() & " Fumble Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "BL" Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RETURNRESULT").InnerText.Trim() & " Blocked Kick Return " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        End If
                    End If
                End If
                ' Safeties are credited to the team opposite the one in possession.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FIRSTDOWN").InnerText.Trim = "SF" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/POSSESSION").InnerText.Trim = txtVisitor.Text Then
                        ' A PLAY value of 998 is written as an end-zone penalty on the team in
                        ' possession. Otherwise a nonzero MATCHUPDEFENSE names the tackler, and
                        ' failing that the MATCHUPOFFENSE player is written as tackled.
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAY").InnerText.Trim()) = 998 Then

                            StatsLine = StatsLine & " Penalty on " & txtVisitor.Text.Trim() & " in the end zone for a safety " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/MATCHUPDEFENSE").InnerText.Trim()) <> 0 Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/MATCHUPDEFENSE").InnerText.Trim()) & " Makes tackle in end zone for a safety " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        Else
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/MATCHUPOFFENSE").InnerText.Trim()) & " Tackled in end zone for a safety " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        End If
                    Else
                        ' Same three cases with the teams swapped, for home possession or any
                        ' non-visitor value.
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAY").InnerText.Trim()) = 998 Then
                            StatsLine = StatsLine & " Penalty on " & txtHome.Text.Trim() & " in the end zone for a safety " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/MATCHUPDEFENSE").InnerText.Trim()) <> 0 Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/MATCHUPDEFENSE").InnerText.Trim()) & " Makes tackle in end zone for a safety " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        Else
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & " " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/MATCHUPOFFENSE").InnerText.Trim()) & " Tackled in end zone for a safety " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        End If
                    End If
                End If

                ' Two-point results are written as indented lines in parentheses, so they read as
                ' a follow-up under the touchdown line before them. R or D is treated as a run and
                ' anything else as a pass.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FIRSTDOWN").InnerText.Trim = "2P" Then

                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAYTYPE").InnerText.Trim = "R" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAYTYPE").InnerText.Trim = "D" Then
                        StatsLine = StatsLine & "     (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/BALLCARRIER").InnerText.Trim()) & " Two-Point conversion on Run)" & vbCrLf
                    Else
                        StatsLine = StatsLine & "     (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RECEIVER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSRESULT").InnerText.Trim() & " yard pass from " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSER").InnerText.Trim()) & " )" & vbCrLf
                    End If
                End If
                ' A failed try (2N) gets a line here but scored nothing in the first pass, which
                ' counts only 2P.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FIRSTDOWN").InnerText.Trim = "2N" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAYTYPE").InnerText.Trim = "R" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PLAYTYPE").InnerText.Trim = "D" Then
                        StatsLine = StatsLine & "     (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/BALLCARRIER").InnerText.Trim()) & " Two-Point conversion on Run failed)" & vbCrLf
                    Else
                        StatsLine = StatsLine & "     (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/RECEIVER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSRESULT").InnerText.Trim() & " Pass from " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/PASSER").InnerText.Trim()) & " failed)" & vbCrLf
                    End If
                End If
                ' FG writes a full line with FGDISTANCE. XG and XN write indented kicker lines
                ' under the touchdown; XN scored nothing in the first pass.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGRESULT").InnerText.Trim = "FG" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGRESULT").InnerText.Trim = "XG" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGRESULT").InnerText.Trim = "XN" Then
                    ' Kicks are credited to the team in possession, and any non-home possession
                    ' counts as the visitor.
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/POSSESSION").InnerText.Trim = txtHome.Text Then
                        Tempx = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGRESULT").InnerText.Trim
                        If Tempx = "FG" Then
                            StatsLine = StatsLine & " " & Trim(txtHome.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KICKER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGDISTANCE").InnerText.Trim() & " Field Goal " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "XG" Then
                            StatsLine = StatsLine & "      (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KICKER").InnerText.Trim()) & " Kick)" & vbCrLf
                        ElseIf Tempx = "XN" Then
                            StatsLine = StatsLine & "      (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KICKER").InnerText.Trim()) & " Kick failed)" & vbCrLf
                        End If
                    Else
                        Tempx = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGRESULT").InnerText.Trim
                        If Tempx = "FG" Then
                            StatsLine = StatsLine & " " & Trim(txtVisitor.Text) & "  " & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KICKER").InnerText.Trim()) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/FGDISTANCE").InnerText.Trim() & " Field Goal " & xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/TIME").InnerText.Trim() & vbCrLf
                        ElseIf Tempx = "XG" Then

                            StatsLine = StatsLine & "      (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KICKER").InnerText.Trim()) & " Kick)" & vbCrLf
                        ElseIf Tempx = "XN" Then


                            StatsLine = StatsLine & "      (" & PlayerNames(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & J & "]/KICKER").InnerText.Trim()) & " Kick failed)" & vbCrLf

                        End If
                    End If
                End If

            Catch

                Exit Do
            End Try
        Loop
        ' Adds a blank line and then appends the block to whatever txtStats already holds, so
        ' calling ScoringX again adds a second copy instead of replacing the first.
        StatsLine = StatsLine & vbCrLf

        txtStats.Text = txtStats.Text & StatsLine

        ' Puts back the default cursor that the start of the Sub replaced with the wait cursor.
        Me.Cursor = Cursors.Default
    End Sub
End Class
