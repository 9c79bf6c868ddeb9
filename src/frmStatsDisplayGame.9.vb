' Builds the kicking and punting sections of a game stats report as fixed-width text from the
' PLAYDATA records in xmlStats, and appends each section to txtStats. Both methods make two
' passes. The first scan over PLAYDATA[1], [2], ... collects up to five distinct player ids per
' team, and a second scan per id totals that player's plays and writes one padded row using the
' name in PlayerNames for that id. Each scan advances the XPath index until SelectSingleNode finds
' no record and reading InnerText throws, so a Catch block is what ends every loop. Records whose
' PLAY is 999 are left out of both sections.
Imports System.Xml
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a Kicking section giving, for each kicker, made and attempted field goals in four
    ''' distance bands, the longest make and the overall percentage. Visitor kickers are those whose
    ''' records have POSSESSION equal to txtVisitor.Text, and every other possession counts as home.
    ''' </summary>
    Public Sub BrkKickerX()

        ' Slot arrays use indices 1 to 5 only, and index 0 stays unused. fg holds visitor kicker
        ' ids and xp holds home kicker ids, with 0 marking a free slot.
        Dim fg(5) As Short
        Dim xp(5) As Short
        Dim i, k, row As Short
        Dim l As Short
        ' These are per-kicker tallies: fgxN counts makes and fgaN counts attempts in band N (1:
        ' up to 29, 2: 30-39, 3: 40-49, 4: 50 and over). They are zeroed after every slot.
        Dim fgx1, fga1, fgx2, fga2, fgx3, fga3, fgx4, fga4 As Short
        Dim s As String
        Dim maxfgxp, grandt As Short

        Me.Cursor = Cursors.WaitCursor
        Me.txtStats.Visible = True
        Me.txtStats2.Visible = False

        ' In the first pass, any record with a non-empty FGRESULT adds its KICKER to the team
        ' list. The id text is compared and stored as a Short, so it must be numeric. A conversion
        ' failure is caught the same way as the end of the data and stops the scan at that record.
        i = 0
        Do
            Try
                i += 1
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/FGRESULT").InnerText.Trim <> "" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim <> "999" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/POSSESSION").InnerText.Trim = Me.txtVisitor.Text Then
                        ' Takes the first slot that already holds this id or is still 0. A sixth
                        ' distinct kicker for a team finds neither and is dropped.
                        For k = 1 To 5
                            If fg(k) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/KICKER").InnerText.Trim Then
                                Exit For
                            Else
                                If fg(k) = 0 Then
                                    fg(k) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/KICKER").InnerText.Trim
                                    Exit For
                                End If
                            End If
                        Next k
                    Else
                        For k = 1 To 5
                            If xp(k) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/KICKER").InnerText.Trim Then
                                Exit For
                            Else
                                If xp(k) = 0 Then
                                    xp(k) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/KICKER").InnerText.Trim
                                    Exit For
                                End If
                            End If
                        Next k
                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop
        ' In the second pass, row 1 lists fg under the visitor name and row 2 lists xp under the
        ' home name.
        s = s & "Kicking" & vbCrLf
        For row = 1 To 2
            If row = 1 Then
                s = s & Me.txtVisitor.Text & vbCrLf
            Else
                s = s & Me.txtHome.Text & vbCrLf
            End If
            ' The header has a 30-character name column followed by 7-character columns, matching
            ' the widths used for each data row below.
            s = s & "Kicker" & Space(30 - Len("Kicker")) & "<30" & Space(7 - Len("<30")) & "<40" & Space(7 - Len("<40")) & "<50" & Space(7 - Len("<50")) & "50+" & Space(7 - Len("50+")) & "Lng" & Space(7 - Len("Lng")) & "Pct" & vbCrLf
            For i = 1 To 5
                If row = 1 Then
                    l = fg(i)
                Else
                    l = xp(i)
                End If
                If l <> 0 Then
                    ' Rescans all records for this id. Possession is not checked here, so a record
                    ' counts toward the id whichever team had the ball.
                    k = 0
                    Do
                        Try
                            k += 1
                            ' This pass matches on the kicker id, skips plays marked 999, and
                            ' scans every record again for each kicker.
                            If l = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/KICKER").InnerText.Trim) And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim <> "" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PLAY").InnerText.Trim <> "999" Then
                                ' FGDISTANCE text is compared numerically with the Short, and only
                                ' made kicks (FG) can set the long.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGDISTANCE").InnerText.Trim > maxfgxp And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim = "FG" Then
                                    maxfgxp = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGDISTANCE").InnerText.Trim
                                End If
                                ' Only FG and FN results count as attempts. Other FGRESULT values
                                ' pass the filter above but add to no band. For example, a 42-yard
                                ' FN adds 1 to fga3 only, while a 29-yard FG adds 1 to both fgx1
                                ' and fga1.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim = "FG" Or xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim = "FN" Then
                                    Select Case Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGDISTANCE").InnerText.Trim)
                                        Case Is <= 29
                                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim = "FG" Then fgx1 += 1
                                            fga1 += 1
                                        Case Is <= 39
                                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim = "FG" Then fgx2 += 1
                                            fga2 += 1
                                        Case Is <= 49
                                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim = "FG" Then fgx3 += 1
                                            fga3 += 1
                                        Case Else
                                            If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/FGRESULT").InnerText.Trim = "FG" Then fgx4 += 1
                                            fga4 += 1
                                    End Select
                                End If
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop
                    ' Each band prints as made and attempts. For example, fgx1 = 2 and fga1 = 3
                    ' give "2 /3" plus 3 spaces to fill 7 characters. Alignment relies on names of
                    ' at most 30 characters and cells of at most 7.
                    s = s & PlayerNames(l) & Space(30 - Len(PlayerNames(l))) & Str(fgx1).Trim & " /" & Str(fga1).Trim & Space(7 - Len(Str(fgx1).Trim & " /" & Str(fga1).Trim))
                    s = s & Str(fgx2).Trim & " /" & Str(fga2).Trim & Space(7 - Len(Str(fgx2).Trim & " /" & Str(fga2).Trim))
                    s = s & Str(fgx3).Trim & " /" & Str(fga3).Trim & Space(7 - Len(Str(fgx3).Trim & " /" & Str(fga3).Trim))
                    s = s & Str(fgx4).Trim & " /" & Str(fga4).Trim & Space(7 - Len(Str(fgx4).Trim & " /" & Str(fga4).Trim))
                    s = s & Str(maxfgxp).Trim & Space(7 - Len(maxfgxp.ToString))
                    ' The percentage is total makes over total attempts, so 5 of 6 gives 83.3. A
                    ' kicker with no FG or FN attempts prints 0.0 instead of dividing by zero.
                    grandt = fga1 + fga2 + fga3 + fga4
                    If grandt <> 0 Then
                        s = s & Format((fgx1 + fgx2 + fgx3 + fgx4) * 100 / (fga1 + fga2 + fga3 + fga4), "0.0") & vbCrLf
                    Else
                        s = s & "0.0" & vbCrLf
                    End If
                End If
                ' The reset also runs for empty slots, so each kicker starts from zero.
                fgx1 = 0 : fgx2 = 0 : fgx3 = 0 : fgx4 = 0 : fga1 = 0 : fga2 = 0 : fga3 = 0 : fga4 = 0 : maxfgxp = 0
            Next i
            s = s & vbCrLf
        Next row
        s = s & vbCrLf
        ' Appends rather than replaces, so this section follows whatever txtStats already holds.
        txtStats.Text &= s
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes a Punting section giving punts, yards, long, touchbacks, blocks, gross average,
    ''' returns, return average and net average for each punter. Teams are split by id range rather
    ''' than possession: ids up to 100 go under the visitor heading, 101 to 200 under the home
    ''' heading, and higher ids are ignored.
    ''' </summary>
    Public Sub BrkPuntingX()

        Dim row As Short
        Dim i, k As Short
        Dim l As Short
        Dim s As String
        Dim maxpt As Short
        ' punta and puntb each hold up to five punter ids in slots 1 to 5, with 0 meaning free.
        Dim punta(5) As Short
        Dim puntb(5) As Short
        ' punt counts punts and punts sums punt yards from PUNTRESULT. avgnp counts returned
        ' punts, avgnr sums their return yards, and maxpt is the longest punt.
        Dim punt, punts As Short
        Dim avgnr, tb, blk As Short
        Dim avgnp As Short

        Me.Cursor = Cursors.WaitCursor
        Me.txtStats.Visible = True
        Me.txtStats2.Visible = False

        i = 0
        Do
            Try
                i += 1
                ' Any record with a nonzero PUNTER counts as a punt. Val turns non-numeric text
                ' into 0, so such records are skipped here rather than raising.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PUNTER").InnerText.Trim) <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PLAY").InnerText.Trim) <> 999 Then
                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PUNTER").InnerText.Trim) <= 100 Then
                        ' Uses the same first-fit slot rule as the kicker pass, so a sixth
                        ' distinct punter for a team is dropped.
                        For k = 1 To 5
                            If punta(k) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PUNTER").InnerText.Trim) Then
                                Exit For
                            Else
                                If punta(k) = 0 Then
                                    punta(k) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PUNTER").InnerText.Trim)
                                    Exit For
                                End If
                            End If
                        Next k
                    Else
                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PUNTER").InnerText.Trim) <= 200 Then
                            For k = 1 To 5
                                If puntb(k) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PUNTER").InnerText.Trim) Then
                                    Exit For
                                Else
                                    If puntb(k) = 0 Then
                                        puntb(k) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & i & "]/PUNTER").InnerText.Trim)
                                        Exit For
                                    End If
                                End If
                            Next k
                        End If
                    End If
                End If

            Catch
                Exit Do
            End Try
        Loop
        s = s & "Punting" & vbCrLf
        For row = 1 To 2
            If row = 1 Then
                s = s & Me.txtVisitor.Text & vbCrLf
            Else
                s = s & Me.txtHome.Text & vbCrLf
            End If
            s = s & "Punter" & Space(30 - Len("Punter")) & "Punts" & Space(7 - Len("Punts")) & "Yds" & Space(7 - Len("Yds")) & "Lng" & Space(7 - Len("Lng")) & "TB " & Space(7 - Len("TB ")) & "Blk" & Space(7 - Len("Blk")) & "Avg" & Space(7 - Len("Avg")) & "Ret" & Space(7 - Len("Ret")) & "Avg" & Space(7 - Len("Avg")) & "Net" & Space(7 - Len("Net")) & vbCrLf
            For i = 1 To 5
                If row = 1 Then
                    l = punta(i)
                Else
                    l = puntb(i)
                End If
                If l <> 0 Then
                    ' k is advanced outside the Try, and the row is written inside the Catch. The
                    ' scan ends only when a missing record throws, which is the point where all
                    ' totals for this punter are complete.
                    k = 0
                    Do
                        k += 1
                        Try
                            If l = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PUNTER").InnerText.Trim) And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PLAY").InnerText.Trim) <> 999 Then
                                punts += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PUNTRESULT").InnerText.Trim)
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PUNTRESULT").InnerText.Trim) > maxpt Then
                                    maxpt = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PUNTRESULT").InnerText.Trim)
                                End If
                                punt += 1
                                ' A block is read from TURNOVER = BL, while touchbacks come from
                                ' PTRETURNRESULT = tb.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/TURNOVER").InnerText.Trim = "BL" Then
                                    blk += 1
                                End If
                                ' A punt counts as returned only when PTRETURNRESULT is none of
                                ' fc, ob, nr, tb, blk or empty. Its Val is then added as return
                                ' yards.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim <> "fc" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim <> "ob" _
                                And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim <> "nr" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim <> "" _
                                And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim <> "tb" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim <> "blk" Then

                                    avgnp += 1
                                    avgnr += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim)
                                End If
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & k & "]/PTRETURNRESULT").InnerText.Trim = "tb" Then tb += 1
                            End If
                        Catch
                            ' Str puts a leading space before non-negative numbers. So Str(12) is
                            ' " 12", and Space(6 - 2) adds 4 more, giving the same 7-character
                            ' cell as the header.
                            s = s & PlayerNames(l) & Space(30 - Len(PlayerNames(l))) & Str(punt) & Space(6 - Len(punt.ToString)) & Str(punts) & Space(6 - Len(punts.ToString)) & Str(maxpt) & Space(6 - Len(maxpt.ToString)) & Str(tb) & Space(6 - Len(tb.ToString)) & Str(blk) & Space(6 - Len(blk.ToString))
                            If punt <> 0 Then
                                ' The gross average is yards over punts, so 180 yards over 4 punts
                                ' gives 45.0.
                                s = s & Format(punts / punt, "#.0") & Space(6 - Len(Format(punts / punt, "#.0")))
                            Else
                                s = s & "0.0" & Space(6 - Len("0.0"))
                            End If

                            s = s & Str(avgnp) & Space(6 - Len(avgnp.ToString))
                            If avgnp <> 0 Then
                                s = s & Format(avgnr / avgnp, "#.0") & Space(6 - Len(Format(avgnr / avgnp, "#.0")))
                            Else
                                ' The leading space keeps this placeholder aligned with Str
                                ' output.
                                s = s & " 0.0" & Space(6 - Len("0.0"))
                            End If

                            If punt <> 0 Then
                                ' The net average subtracts return yards and 20 yards per
                                ' touchback from gross yards before dividing by punts. For
                                ' example, 180 yards with 20 return yards and 1 touchback over 4
                                ' punts gives (180 - 20 - 20) / 4 = 35.0.
                                s = s & Format(((punts - avgnr) - (tb * 20)) / punt, "#.0") & vbCrLf
                            Else
                                s = s & " 0.0" & vbCrLf
                            End If
                            Exit Do
                        End Try
                    Loop
                End If
                ' Clears every tally, even for empty slots, so each punter's row starts from zero.
                punt = 0 : maxpt = 0 : blk = 0 : punts = 0 : avgnp = 0 : avgnr = 0 : tb = 0
            Next i
            s = s & vbCrLf

        Next row
        s = s & vbCrLf
        ' Appends to txtStats, so the punting section lands after any kicking section already
        ' written.
        txtStats.Text &= s
        Me.Cursor = Cursors.Default
    End Sub

End Class
