' Builds HTML box-score tables for field goals and for kick and punt returns from the play-by-play
' XML in xmlStats, and appends each table to txtStats rather than replacing its text, so the order
' of calls sets the order of tables. Both methods make two passes over the PLAYDATA nodes. The
' first pass collects distinct player numbers into small fixed slot arrays, one per side. The
' second pass rescans every play once for each collected player to total that player's figures.
' Plays whose PLAY value is 999 are skipped in every pass, and display names come from
' PlayerNames, indexed by player number.
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes one field-goal table with a section per team. For each kicker it shows made/attempted
    ''' by distance band, the longest make and the overall percentage. Sides are split by comparing
    ''' each play's POSSESSION with lblVisit.Text.
    ''' </summary>
    Public Sub HTMLBrkKickerX()
        Dim i As Short
        Dim offense As Short
        ' Holds kickers from field-goal plays whose POSSESSION differs from lblVisit.Text; the
        ' second table section reads it.
        Dim Punter(5) As Short
        ' Slots 1 to 5 hold distinct kicker numbers in first-seen order, 0 marks a free slot and
        ' slot 0 is never used, so a sixth distinct kicker on a side is dropped.
        Dim FGKicker(5) As Short
        Dim fgFG0 As Short
        Dim fgFG30 As Short
        Dim fgFG40 As Short
        Dim fgFG50 As Short
        Dim FGMade0 As Short
        Dim FGMade30 As Short
        Dim FGMade40 As Short
        Dim FGMade50 As Short
        Dim player As Short
        Dim LongFG As Short
        Dim FGTotal As Short
        Dim PtYds As Single
        Dim FGDist As Double
        Dim PlayerX As Short
        Dim TotX As Short

        Dim HTMLX As String

        Me.Cursor = Cursors.WaitCursor

        txtStats.Visible = True
        txtStats2.Visible = False

        PlayerX = 0
        ' Walks PLAYDATA[1], [2], ... until a lookup returns Nothing and reading InnerText throws;
        ' the Catch turns that into the loop exit, so any missing element or failed conversion
        ' also ends the scan at that play.
        Do
            ' Lets the form repaint and show the status text during a long scan.
            System.Windows.Forms.Application.DoEvents()
            lblInfo.Text = "Configuring Kicking Stats..."
            Try
                PlayerX = PlayerX + 1
                ' A player gets a slot only if some play gives him a non-empty FGRESULT.
                If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() <> "") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PLAY").InnerText.Trim() <> "999") Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/POSSESSION").InnerText.Trim() = lblVisit.Text Then
                        For player = 1 To 5
                            ' The KICKER text is converted to a number for the comparison;
                            ' stopping at a match keeps each number in one slot, and stopping at
                            ' the first zero fills slots in order.
                            If FGKicker(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KICKER").InnerText.Trim() Then Exit For
                            If FGKicker(player) = 0 Then
                                FGKicker(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KICKER").InnerText.Trim()
                                Exit For
                            End If
                        Next
                    Else
                        For player = 1 To 5
                            If Punter(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KICKER").InnerText.Trim() Then Exit For
                            If Punter(player) = 0 Then
                                Punter(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KICKER").InnerText.Trim()
                                Exit For
                            End If
                        Next
                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop

        HTMLX = vbCrLf
        HTMLX = HTMLX & "<table cellpadding='3' border='1' width='50%'>" & vbCrLf

        ' Pass 1 writes the visitor section from FGKicker, pass 2 the home section from Punter.
        For offense = 1 To 2
            If offense = 1 Then
                HTMLX = HTMLX & "<tr><th colspan='10'>" & VisitTeamS & "</th></tr>" & vbCrLf
            Else
                HTMLX = HTMLX & "<tr><th colspan='10'>" & HomeTeamS & "</th></tr>" & vbCrLf
            End If
            HTMLX = HTMLX & "<tr><th>Kicker</th><th><30</th><th><40</th><th><50</th><th>50+</th><th>Lng</th><th>Pct</th></tr>" & vbCrLf

            For i = 1 To 5
                If offense = 1 Then
                    player = FGKicker(i)
                Else
                    player = Punter(i)
                End If

                ' Because slots fill in order, an empty slot means every later slot is empty too;
                ' the jump still goes through the counter reset.
                If player = 0 Then GoTo NextPlayer

                PlayerX = 0
                ' Rescans the whole play list for this kicker and ends, like the first loop, when
                ' a lookup throws.
                Do
                    Try
                        PlayerX = PlayerX + 1
                        If (player = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KICKER").InnerText.Trim())) And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() <> "") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PLAY").InnerText.Trim() <> "999") Then
                            ' Only made kicks (FG) can set the longest; the distance text is
                            ' compared as a number.
                            If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGDISTANCE").InnerText.Trim() > LongFG) And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() = "FG") Then
                                LongFG = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGDISTANCE").InnerText.Trim()
                            End If

                            ' FG and FN both count as attempts but only FG as made; e.g. a 42-yard
                            ' FN adds one to fgFG40 and nothing to FGMade40.
                            If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() = "FG") Or (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() = "FN") Then
                                FGDist = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGDISTANCE").InnerText.Trim())
                                ' Bands are up to 29, 30 to 39, 40 to 49, and anything longer,
                                ' matching the <30, <40, <50 and 50+ headers.
                                If FGDist <= 29 Then
                                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() = "FG" Then FGMade0 = FGMade0 + 1
                                    fgFG0 = fgFG0 + 1
                                ElseIf (FGDist <= 39) Then
                                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() = "FG" Then FGMade30 = FGMade30 + 1
                                    fgFG30 = fgFG30 + 1
                                ElseIf (FGDist <= 49) Then
                                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() = "FG" Then FGMade40 = FGMade40 + 1
                                    fgFG40 = fgFG40 + 1
                                Else
                                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FGRESULT").InnerText.Trim() = "FG" Then FGMade50 = FGMade50 + 1
                                    fgFG50 = fgFG50 + 1
                                End If
                            End If
                        End If
                    Catch
                        Exit Do
                    End Try
                Loop

                HTMLX = HTMLX & "<tr>"
                HTMLX = HTMLX & "<td>" & PlayerNames(player) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(FGMade0) & " /" & Str(fgFG0) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(FGMade30) & " /" & Str(fgFG30) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(FGMade40) & " /" & Str(fgFG40) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(FGMade50) & " /" & Str(fgFG50) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(LongFG) & "</td>"
                HTMLX = HTMLX & "<td>"
                ' Percentage is made times 100 over attempts, e.g. 3 made of 4 gives 75.0; a
                ' nonzero FGTotal reads as True, so a kicker whose plays had no FG or FN result
                ' gets 0.0 instead of a division by zero.
                FGTotal = fgFG0 + fgFG30 + fgFG40 + fgFG50
                If FGTotal Then
                    HTMLX = HTMLX & Format((FGMade0 + FGMade30 + FGMade40 + FGMade50) * 100 / (fgFG0 + fgFG30 + fgFG40 + fgFG50), "#.0") & "</td></tr>" & vbCrLf
                Else
                    HTMLX = HTMLX & "0.0</td></tr>" & vbCrLf
                End If
NextPlayer:
                ' Clears all per-kicker counters, whether a row was written or the slot was
                ' skipped, so each kicker starts from zero.
                FGMade0 = 0 : FGMade30 = 0 : FGMade40 = 0 : FGMade50 = 0 : fgFG0 = 0 : fgFG30 = 0 : fgFG40 = 0 : fgFG50 = 0 : LongFG = 0
                TotX = 0
                PtYds = 0
            Next
            HTMLX = HTMLX & vbCrLf
        Next
        HTMLX = HTMLX & "</table><p>" & vbCrLf
        ' Appends, keeping any tables earlier calls already wrote.
        txtStats.Text &= HTMLX

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes a kick-return table and then a punt-return table, each with a visitor and a home
    ''' section. Sides are split by returner number rather than possession: numbers below 101 go to
    ''' the first list and 101 and up to the second.
    ''' </summary>
    Public Sub HTMLBrkReturnsX()
        Dim i As Short
        Dim offense As Short
        ' KickReturn and PuntReturn take returner numbers below 101 and the arrays ending in 2
        ' take the rest; slots 1 to 10 are used and 0 means free.
        Dim KickReturn(10) As Short
        Dim KickReturn2(10) As Short
        Dim PuntReturn(10) As Short
        Dim PuntReturn2(10) As Short
        Dim player As Short
        Dim LongR As Short
        Dim PlayerX As Short
        Dim TotR As Short
        Dim FSReturn As Short
        Dim TotTOR As Short
        Dim AvgX As Single
        Dim FC As Short
        Dim x As String

        Dim x1 As Integer

        Dim HTMLX As String

        Me.Cursor = Cursors.WaitCursor

        txtStats.Visible = True
        txtStats2.Visible = False

        PlayerX = 0
        Do
            System.Windows.Forms.Application.DoEvents()
            lblInfo.Text = "Configuring Return Stats..."
            Try
                PlayerX = PlayerX + 1
                ' Needs a nonzero KORETURNER, so plays without a kick returner add nobody.
                If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNER").InnerText.Trim()) <> 0) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PLAY").InnerText.Trim()) <> 999) Then
                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNER").InnerText.Trim().Trim()) < 101 Then
                        For player = 1 To 10
                            If KickReturn(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNER").InnerText.Trim() Then Exit For
                            If KickReturn(player) = 0 Then
                                KickReturn(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNER").InnerText.Trim()
                                Exit For
                            End If
                        Next
                    Else
                        For player = 1 To 10
                            If KickReturn2(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNER").InnerText.Trim() Then Exit For
                            If KickReturn2(player) = 0 Then
                                KickReturn2(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNER").InnerText.Trim()
                                Exit For
                            End If
                        Next
                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop

        HTMLX = vbCrLf
        HTMLX = HTMLX & "<table cellpadding='3' border='1' width='50%'>" & vbCrLf

        For offense = 1 To 2
            If offense = 1 Then
                HTMLX = HTMLX & "<tr><th colspan='6'>" & VisitTeamS & "</th></tr>" & vbCrLf
            Else
                HTMLX = HTMLX & "<tr><th colspan='6'>" & HomeTeamS & "</th></tr>" & vbCrLf
            End If
            HTMLX = HTMLX & "<tr><th>Kick Returner</th><th>Ret</th><th>Yds</th><th>Lng</th><th>TDs</th><th>Avg" & vbCrLf

            For i = 1 To 10
                If offense = 1 Then
                    player = KickReturn(i)
                Else
                    player = KickReturn2(i)
                End If

                ' Skips the row; the counters are already zero because they are reset right after
                ' each written row.
                If player = 0 Then GoTo NextPlayer

                PlayerX = 0
                Do
                    ' PlayerX advances outside the Try, but the Catch still ends the scan at the
                    ' first unreadable play.
                    PlayerX = PlayerX + 1
                    Try
                        ' A return needs a non-empty KORETURNRESULT, whose numeric value is the
                        ' yardage; e.g. results 20, 25 and 30 give Ret 3, Yds 75, Lng 30 and Avg
                        ' 25.0.
                        If (player = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNER").InnerText.Trim())) And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PLAY").InnerText.Trim() <> "999") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNRESULT").InnerText.Trim() <> "") Then
                            TotR = TotR + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNRESULT").InnerText.Trim())
                            If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNRESULT").InnerText.Trim()) > LongR Then LongR = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/KORETURNRESULT").InnerText.Trim())
                            FSReturn = FSReturn + 1
                            ' A touchdown is credited only when FIRSTDOWN is TD and TURNOVER is
                            ' not F.
                            If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FIRSTDOWN").InnerText.Trim() = "TD") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/TURNOVER").InnerText.Trim() <> "F") Then
                                TotTOR = TotTOR + 1
                            End If
                        End If
                    Catch
                        Exit Do
                    End Try
                Loop

                HTMLX = HTMLX & "<tr>"
                HTMLX = HTMLX & "<td>" & PlayerNames(player) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(FSReturn) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(TotR) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(LongR) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(TotTOR) & "</td>"
                HTMLX = HTMLX & "<td>"
                ' A nonzero FSReturn reads as True; a returner with no counted returns shows -.-
                ' as his average.
                If FSReturn Then
                    HTMLX = HTMLX & Format(TotR / FSReturn, "#.0") & "</td></tr>" & vbCrLf
                Else
                    HTMLX = HTMLX & "-.-</td></tr>" & vbCrLf
                End If
                FSReturn = 0
                LongR = 0
                TotTOR = 0
                TotR = 0
                AvgX = 0


NextPlayer:
            Next
            HTMLX = HTMLX & vbCrLf
        Next
        HTMLX = HTMLX & "</table><p>" & vbCrLf


        ' Second collection pass, this time over punt returners.
        PlayerX = 0
        Do
            Try
                PlayerX = PlayerX + 1
                If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNER").InnerText.Trim()) <> 0) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PLAY").InnerText.Trim()) <> 999) Then
                    If Val((xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNER").InnerText.Trim())) < 101 Then
                        For player = 1 To 10
                            If PuntReturn(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNER").InnerText.Trim() Then Exit For
                            If PuntReturn(player) = 0 Then
                                PuntReturn(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNER").InnerText.Trim()
                                Exit For
                            End If
                        Next
                    Else
                        ' Returners numbered 101 and up are kept only from plays where POSSESSION
                        ' equals lblVisit.Text; lower numbers are kept from any play.
                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/POSSESSION").InnerText.Trim() = lblVisit.Text Then
                            For player = 1 To 10
                                If PuntReturn2(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNER").InnerText.Trim() Then Exit For
                                If PuntReturn2(player) = 0 Then
                                    PuntReturn2(player) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNER").InnerText.Trim()
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop

        ' The Catch fires at the first index that could not be read, so x1 is the last index the
        ' scan got through; the punt scans below stop there instead of relying on a Catch.
        x1 = PlayerX - 1
        HTMLX = HTMLX & "<table cellpadding='3' border='1' width='50%'>" & vbCrLf

        For offense = 1 To 2
            If offense = 1 Then
                HTMLX = HTMLX & "<tr><th colspan='7'>" & VisitTeamS & "</th></tr>" & vbCrLf
            Else
                HTMLX = HTMLX & "<tr><th colspan='7'>" & HomeTeamS & "</th></tr>" & vbCrLf
            End If

            HTMLX = HTMLX & "<tr><th>Punt Returner</th><th>Ret</th><th>FC</th><th>Yds</th><th>Lng</th><th>TDs</th><th>Avg" & vbCrLf

            For i = 1 To 10
                If offense = 1 Then
                    player = PuntReturn(i)
                Else
                    player = PuntReturn2(i)
                End If

                If player = 0 Then GoTo NextPlayer2

                PlayerX = 0
                ' Do ... Loop Until runs the body before the test, so it visits plays 1 through
                ' x1; this is reached only for a filled slot, which means at least one play was
                ' read and x1 is at least 1.
                Do
                    PlayerX = PlayerX + 1
                    If (player = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNER").InnerText.Trim())) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PLAY").InnerText.Trim()) <> 999) Then
                        x = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNRESULT").InnerText.Trim()
                        ' fc counts a fair catch only; nr, ob, tb, blank and blk add nothing; any
                        ' other text is taken as return yards.
                        If x = "fc" Then
                            FC = FC + 1
                        ElseIf x = "nr" Then
                        ElseIf x = "ob" Then
                        ElseIf x = "tb" Then
                        ElseIf x = "" Then
                        ElseIf x = "blk" Then
                        Else
                            TotR = TotR + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNRESULT").InnerText.Trim())
                            ' The result text is compared numerically against LongR.
                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNRESULT").InnerText.Trim() > LongR Then LongR = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/PTRETURNRESULT").InnerText.Trim()
                            FSReturn = FSReturn + 1
                            If (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/FIRSTDOWN").InnerText.Trim() = "TD") And (xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerX & "]/TURNOVER").InnerText.Trim() <> "F") Then
                                TotTOR = TotTOR + 1
                            End If
                        End If
                    End If
                Loop Until PlayerX = x1

                ' Drops a returner whose plays were all no-return codes, e.g. only ob or tb, so no
                ' all-zero row is written; the counters are still reset at NextPlayer2.
                If ((FSReturn = 0) And (TotR = 0) And (FC = 0)) Then GoTo NextPlayer2

                HTMLX = HTMLX & "<tr>"
                HTMLX = HTMLX & "<td>" & PlayerNames(player) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(FSReturn) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(FC) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(TotR) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(LongR) & "</td>"
                HTMLX = HTMLX & "<td>" & Str(TotTOR) & "</td>"
                HTMLX = HTMLX & "<td>" & vbCrLf
                If FSReturn Then
                    HTMLX = HTMLX & Format(TotR / FSReturn, "#.0") & "</td></tr>" & vbCrLf
                Else
                    HTMLX = HTMLX & " -.-</td></tr>" & vbCrLf
                End If
' The reset sits after the label here, so both skip paths above also clear the counters.
NextPlayer2:
                FC = 0
                FSReturn = 0
                LongR = 0
                TotTOR = 0
                TotR = 0
                AvgX = 0
            Next
            HTMLX = HTMLX & vbCrLf
        Next
        HTMLX = HTMLX & "</table><p>" & vbCrLf
        ' Both return tables go into txtStats in one append.
        txtStats.Text &= HTMLX

        Me.Cursor = Cursors.Default
    End Sub

End Class
