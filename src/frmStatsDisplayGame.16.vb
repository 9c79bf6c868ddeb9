' Builds HTML break-statistics tables for receiving and punting from the play-by-play XML held in
' xmlStats and appends them to txtStats. Each method makes two passes over the numbered PLAYDATA
' nodes. The first pass collects distinct player numbers per side into fixed slot arrays,
' splitting plays by whether POSSESSION matches lblVisit.Text. The second pass rescans the plays
' for each collected player to total that player's figures. Walking stops when reading a node
' throws, which is how the end of the play list is detected. Output is appended rather than
' replaced, so calling both methods stacks their tables in call order, with the visitor side first
' in each.
Imports System.Xml
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

#Region "Break Statistics - Export"

    ''' <summary>
    ''' Receivers are identified by number. Index 0 of aRec and bRec stays unused and a 0 entry
    ''' marks a free slot, so each side holds at most 10 distinct receivers and any further receiver
    ''' is not listed.
    ''' </summary>
    Public Sub HTMLBrkReceivingX()
        Dim aRec(10), bRec(10) As Short
        Dim currAvg As Single
        Dim y, x, currplayer As Short
        Dim currRec, NumRec, currLng, currTD, tempy As Short
        Dim output_string As String
        Dim endspot As Short

        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False

        ' First pass: currRec counts upward from 1 until SelectSingleNode returns Nothing for a
        ' missing PLAYDATA or child element, and the InnerText access on it throws and ends the
        ' loop. DoEvents keeps the form repainting during the scan.
        Do
            Application.DoEvents()
            lblInfo.Text = "Configuring Receiving Stats..."
            Try
                currRec = currRec + 1
                ' Only completed catches register a receiver: a nonzero RECEIVER, a PLAY other
                ' than 999, and a PASSRESULT other than blk, inc or int. This filter is looser
                ' than the second pass, so a receiver seen only on sak, 998 or two-point plays
                ' still gets a row with zero catches.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/RECEIVER").InnerText.Trim) <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PLAY").InnerText.Trim) <> 999 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim <> "blk" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim <> "inc" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim <> "int" Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/POSSESSION").InnerText.Trim = lblVisit.Text Then
                        ' Slot search stops if the number is already present and otherwise claims
                        ' the first zero slot. The Short entry is compared against the trimmed
                        ' text through VB's implicit conversion.
                        For y = 1 To 10
                            If aRec(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/RECEIVER").InnerText.Trim Then
                                Exit For
                            Else
                                If aRec(y) = 0 Then
                                    aRec(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/RECEIVER").InnerText.Trim
                                    Exit For
                                End If
                            End If
                        Next
                    Else
                        For y = 1 To 10
                            If bRec(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/RECEIVER").InnerText.Trim Then
                                Exit For
                            Else
                                If bRec(y) = 0 Then
                                    bRec(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/RECEIVER").InnerText.Trim
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If

            Catch
                Exit Do
            End Try
        Loop

        ' The loop exits on the index that failed, so endspot is the last index read successfully.
        ' That equals the play count when the throw came from running off the end of the list.
        endspot = currRec - 1

        output_string = vbCrLf
        output_string = "<p><table cellpadding='3' border='1' width='50%'>" & vbCrLf

        ' x = 1 builds the visitor section from aRec and x = 2 builds the home section from bRec,
        ' both inside one HTML table.
        x = 1
        Do
            If x = 1 Then
                output_string = output_string & "<tr><th colspan='6'>" & VisitTeamS & "</th></tr>" & vbCrLf
            Else
                output_string = output_string & "<tr><th colspan='6'>" & HomeTeamS & "</th></tr>" & vbCrLf
            End If
            output_string = output_string & "<tr><th>Receiver</th><th>Rec</th><th>Yds</th><th>Lng</th><th>TDs</th><th>Avg</th></tr>" & vbCrLf

            For y = 1 To 10
                If x = 1 Then
                    currplayer = aRec(y)
                Else
                    currplayer = bRec(y)
                End If

                ' The second pass rescans plays 1 through endspot for this player. Loop While
                ' tests after the body, so at least one play is read.
                currRec = 0
                If currplayer <> 0 Then
                    Do
                        currRec = currRec + 1
                        Try
                            ' A reception counts only when PLAY is not 999 or 998, PASSRESULT is
                            ' not sak, inc, blk or int, and FIRSTDOWN is not 2P or 2N. PASSRESULT
                            ' then holds the gain, read with Val.
                            If currplayer = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/RECEIVER").InnerText.Trim) And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PLAY").InnerText.Trim) <> 999 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PLAY").InnerText.Trim) <> 998 And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim <> "sak" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim <> "inc" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim <> "blk" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim <> "int" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/FIRSTDOWN").InnerText.Trim <> "2P" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/FIRSTDOWN").InnerText.Trim <> "2N" Then
                                tempy += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim)
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim) > currLng Then
                                    currLng = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/PASSRESULT").InnerText.Trim)
                                End If
                                NumRec = NumRec + 1
                                ' A touchdown is credited when FIRSTDOWN is TD, unless TURNOVER is
                                ' F.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/FIRSTDOWN").InnerText.Trim = "TD" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & currRec & "]/TURNOVER").InnerText.Trim <> "F" Then
                                    currTD = currTD + 1
                                End If
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop While currRec < endspot

                    ' The name comes from PlayerNames indexed by the player number. Catches,
                    ' yards, long and TDs go through Str, which gives non-negative values a
                    ' leading space.
                    output_string = output_string & "<tr><td>" & PlayerNames(currplayer) & "</td><td>" & Str(NumRec) & "</td><td>" & Str(tempy) & "</td><td>" & Str(currLng) & "</td><td>" & Str(currTD) & "</td><td>"
                    If NumRec <> 0 Then
                        ' For example, 3 catches for 45 yards gives 15.0. The #.0 pattern drops
                        ' the leading zero, so 1 yard on 2 catches prints .5.
                        output_string = output_string & Format(tempy / NumRec, "#.0") & "</td></tr>" & vbCrLf
                    Else
                        output_string = output_string & "-.-</td></tr>" & vbCrLf
                    End If
                End If

                ' Per-player totals are cleared after every slot, empty or not, so figures never
                ' carry from one receiver's row into the next.
                NumRec = 0
                currLng = 0
                currTD = 0
                tempy = 0
                currAvg = 0
            Next

            x = x + 1
        Loop Until x > 2

        output_string = output_string & "</table><p>" & vbCrLf
        txtStats.Text = txtStats.Text & output_string

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same two-pass shape as receiving, but with five slots per side. Here the second pass has no
    ''' end index: it runs until a read throws, and the player's row is written inside that Catch.
    ''' </summary>
    Public Sub HTMLBrkPuntingX()
        Dim aPunt(5), bPunt(5) As Short
        Dim curPunt As Single
        Dim y, x, z, currplayer As Short
        Dim NumPunt, currYds, currLng, currRet, currTB, currBlk, tempy As Short
        Dim output_string As String

        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False

        y = 0
        Do
            Application.DoEvents()
            lblInfo.Text = "Configuring Punting Stats..."

            Try
                y = y + 1
                ' A punter is registered on any play with a nonzero PUNTER and a PLAY other than
                ' 999, which is the same filter the second pass applies.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & y & "]/PUNTER").InnerText.Trim) <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & y & "]/PLAY").InnerText.Trim) <> 999 Then
                    If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & y & "]/POSSESSION").InnerText.Trim = lblVisit.Text Then
                        ' Both sides compare numeric Val results, with 0 marking a free slot. A
                        ' sixth distinct punter on one side is not listed.
                        For z = 1 To 5
                            If aPunt(z) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & y & "]/PUNTER").InnerText.Trim) Then
                                Exit For
                            Else
                                If aPunt(z) = 0 Then
                                    aPunt(z) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & y & "]/PUNTER").InnerText.Trim)
                                    Exit For
                                End If
                            End If
                        Next
                    Else
                        For z = 1 To 5
                            If bPunt(z) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & y & "]/PUNTER").InnerText.Trim) Then
                                Exit For
                            Else
                                If bPunt(z) = 0 Then
                                    bPunt(z) = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & y & "]/PUNTER").InnerText.Trim)
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If

            Catch
                Exit Do
            End Try
        Loop

        output_string = vbCrLf
        output_string = output_string & "<table cellpadding='3' border='1' width='50%'>" & vbCrLf


        x = 1
        Do
            If x = 1 Then
                output_string = output_string & "<tr><th colspan='10'>" & VisitTeamS & "</th></tr>" & vbCrLf
            Else
                output_string = output_string & "<tr><th colspan='10'>" & HomeTeamS & "</th></tr>" & vbCrLf
            End If
            output_string = output_string & "<tr><th>Punter</th><th>Punts</th><th>Yds</th><th>Lng</th><th>TB </th><th>Blk</th><th>Avg</th><th>Ret</th><th>Avg</th><th>Net</th></tr>" & vbCrLf

            For y = 1 To 5
                If x = 1 Then
                    currplayer = aPunt(y)
                Else
                    currplayer = bPunt(y)
                End If
                If currplayer <> 0 Then
                    ' z restarts at 1 for each punter and counts up until SelectSingleNode finds
                    ' no node and InnerText throws.
                    z = 0
                    Do
                        z = z + 1
                        Try
                            If currplayer = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PUNTER").InnerText.Trim) And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PLAY").InnerText.Trim) <> 999 Then
                                ' Gross yards and the long punt come from Val(PUNTRESULT). A blk
                                ' result reads as 0 yards yet still counts both as a punt and as a
                                ' block.
                                tempy += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PUNTRESULT").InnerText.Trim)
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PUNTRESULT").InnerText.Trim) > currLng Then
                                    currLng = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PUNTRESULT").InnerText.Trim)
                                End If
                                NumPunt = NumPunt + 1
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PUNTRESULT").InnerText.Trim = "blk" Then currBlk = currBlk + 1
                                ' A return is any PTRETURNRESULT other than fc, ob, nr, tb or
                                ' empty, and its Val is the return yardage. A tb result is counted
                                ' separately as a touchback.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PTRETURNRESULT").InnerText.Trim <> "fc" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PTRETURNRESULT").InnerText.Trim <> "ob" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PTRETURNRESULT").InnerText.Trim <> "nr" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PTRETURNRESULT").InnerText.Trim <> "" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PTRETURNRESULT").InnerText.Trim <> "tb" Then
                                    currRet = currRet + 1
                                    currYds = currYds + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PTRETURNRESULT").InnerText.Trim)
                                End If
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & z & "]/PTRETURNRESULT").InnerText.Trim = "tb" Then
                                    currTB = currTB + 1
                                End If
                            End If
                        Catch
                            ' This Catch is reached once the scan runs past the last play, so the
                            ' row is emitted here and Exit Do ends the loop. Any other exception
                            ' inside the loop would also write the row at that point, with the
                            ' totals gathered so far.
                            output_string = output_string & "<tr><td>" & PlayerNames(currplayer) & "</td><td>" & Str(NumPunt) & "</td><td>" & Str(tempy) & "</td><td>" & Str(currLng) & "</td><td>" & Str(currTB) & "</td><td>" & Str(currBlk) & "</td><td>"
                            If NumPunt <> 0 Then
                                output_string = output_string & Format(tempy / NumPunt, "#.0") & "</td><td>"
                            Else
                                output_string = output_string & "0.0</td><td>"
                            End If
                            output_string = output_string & Str(currRet) & "</td><td>"

                            If currRet <> 0 Then
                                output_string = output_string & Format(currYds / currRet, "#.0") & "</td><td>"
                            Else
                                output_string = output_string & " 0.0</td><td>"
                            End If

                            If NumPunt <> 0 Then
                                ' Net subtracts return yards and 20 per touchback from gross,
                                ' divided over all punts. Punts of 40 and 50 with one 10-yard
                                ' return and one touchback give (90 - 10 - 20) / 2 = 30.0, against
                                ' a gross average of 45.0.
                                output_string = output_string & Format((tempy - currYds - (currTB * 20)) / NumPunt, "#.0") & "</td></tr>" & vbCrLf
                            Else
                                output_string = output_string & " 0.0</td></tr>" & vbCrLf
                            End If
                            Exit Do
                        End Try
                    Loop
                End If

                ' All per-punter totals are cleared after each slot, so the next row starts from
                ' zero.
                NumPunt = 0
                currLng = 0
                currBlk = 0
                tempy = 0
                curPunt = 0
                currRet = 0
                currYds = 0
                currTB = 0
            Next
            output_string = output_string & vbCrLf
            x = x + 1
        Loop Until x > 2

        output_string = output_string & "</table><p>" & vbCrLf
        ' The table is appended after whatever txtStats already holds, such as a receiving table
        ' written earlier.
        txtStats.Text = txtStats.Text & output_string

        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
