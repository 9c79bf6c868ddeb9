' Builds per-player rushing and receiving tables for both teams from the play-by-play XML in
' xmlStats and appends them as fixed-width text to txtStats. Each method makes two passes over the
' PLAYDATA elements. The first pass walks them by 1-based index until a lookup fails and collects
' up to ten distinct player numbers per side, splitting visitor from home by number range. The
' second pass rescans the counted plays for each collected player and totals plays, yards, longest
' gain and touchdowns into one row, with team names from txtVisitor and txtHome and player names
' from PlayerNames.
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registration skips only PLAY 999, but the tally below also drops 998 and FIRSTDOWN 2P or 2N.
    ''' A carrier seen only on such plays still gets a row, with 0 attempts and "-.-" as the
    ''' average.
    ''' </summary>
    Overloads Sub BrkRunningX()
        'Rushing

        Dim CntRun, TmpRun, CntToss, TmpToss, LongRun As Short
        Dim AvgRun As Single, PlayCnt, PlayerCnt, LastPlay, TmpPlayer, RushTD As Short
        ' Slots 1 to 10 are used and index 0 is not. A zero slot means empty, so an 11th distinct
        ' carrier on one side finds no slot and is dropped.
        Dim VisRun(10), HomeRun(10) As Short
        Dim TmpStr, TmpStr2 As String
        Dim CurPlayer As Short

        Cursor = Cursors.WaitCursor

        txtStats.Visible = True
        txtStats2.Visible = False

        ' The loop has no exit test of its own. When PLAYDATA[n] does not exist, SelectSingleNode
        ' returns Nothing, reading InnerText throws, and the Catch ends the scan. A play that
        ' lacks its BALLCARRIER or PLAY child ends the scan at that point in the same way.
        Do
            Try
                PlayCnt = PlayCnt + 1
                If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim) <> 0) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PLAY").InnerText.Trim) <> 999) Then
                    ' Carrier numbers 1 to 100 go to VisRun and 101 to 200 to HomeRun; any other
                    ' number is left out of both tables.
                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim) <= 100 Then
                        For PlayerCnt = 1 To 10
                            ' The Short slot is compared with the trimmed text through VB's
                            ' implicit conversion. A matching slot means the carrier is already
                            ' listed, and the first zero slot takes a new one, so rows follow
                            ' order of first appearance.
                            If VisRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim Then Exit For
                            If VisRun(PlayerCnt) = 0 Then
                                VisRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim
                                Exit For
                            End If
                        Next PlayerCnt
                    ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim) <= 200 Then
                        For PlayerCnt = 1 To 10
                            If HomeRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim Then Exit For
                            If HomeRun(PlayerCnt) = 0 Then
                                HomeRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim
                                Exit For
                            End If
                        Next PlayerCnt
                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop

        ' PlayCnt stops on the index whose read failed, one past the last play. For example, with
        ' 45 plays the read at 46 fails and LastPlay becomes 45.
        LastPlay = PlayCnt - 1

        TmpStr = "Rushing" & vbCrLf

        For CurPlayer = 1 To 2
            If CurPlayer = 1 Then
                TmpStr = TmpStr & txtVisitor.Text & vbCrLf
            Else : TmpStr = TmpStr & txtHome.Text & vbCrLf
            End If
            ' The header pads the runner column to 30 characters and each of the five stat columns
            ' to 7, which the data rows must match.
            TmpStr = TmpStr & "Runner" & Space(30 - Len("Runner")) & "Att" & Space(7 - Len("Att")) & "Yds" & Space(7 - Len("Yds")) & "Lng" & Space(7 - Len("Lng")) & "TDs" & Space(7 - Len("TDs")) & "Avg" & Space(7 - Len("Avg")) & vbCrLf

            For PlayerCnt = 1 To 10
                If CurPlayer = 1 Then TmpPlayer = VisRun(PlayerCnt) Else TmpPlayer = HomeRun(PlayerCnt)
                ' PlayCnt is reused as the play index, so each player's rescan restarts from play
                ' 1.
                PlayCnt = 0
                If TmpPlayer <> 0 Then
                    ' Do...Loop Until runs the body before testing, so play 1 is always read. A
                    ' nonzero slot means at least one play was counted, so LastPlay is at least 1
                    ' here.
                    Do
                        PlayCnt = PlayCnt + 1
                        Try
                            If TmpPlayer = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "BALLCARRIER").InnerText.Trim) _
                            And Not Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PLAY").InnerText.Trim) = 999 _
                            And Not Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PLAY").InnerText.Trim) = 998 _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "FIRSTDOWN").InnerText.Trim = "2P" _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "FIRSTDOWN").InnerText.Trim = "2N" Then
                                TmpRun = TmpRun + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RUNRESULT").InnerText.Trim)
                                ' LongRun starts at 0, so a runner whose every carry lost yards
                                ' shows 0 in the Lng column.
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RUNRESULT").InnerText.Trim) > LongRun Then LongRun = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RUNRESULT").InnerText.Trim)
                                CntRun = CntRun + 1
                                ' A touchdown counts only when FIRSTDOWN is TD and TURNOVER is not
                                ' F.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "FIRSTDOWN").InnerText.Trim = "TD" And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "TURNOVER").InnerText.Trim = "F" Then RushTD = RushTD + 1
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop Until PlayCnt >= LastPlay
                    ' Str adds a leading space for non-negative numbers, so Str plus Space(6 -
                    ' Len(ToString)) fills 7 columns. For example, 12 attempts gives " 12" and 4
                    ' spaces. Names must fit in 30 characters, because Space rejects a negative
                    ' count and no Try covers this line.
                    TmpStr = TmpStr & PlayerNames(TmpPlayer) & Space(30 - Len(PlayerNames(TmpPlayer))) & Str(CntRun) & Space(6 - Len(CntRun.ToString)) & Str(TmpRun) & Space(7 - Len(Str(TmpRun))) & Str(LongRun) & Space(6 - Len(LongRun.ToString)) & Str(RushTD) & Space(6 - Len(RushTD.ToString))
                    If Not CntRun = 0 Then
                        ' For example, 47 yards on 9 carries gives 5.222, shown as "5.2". "#.0"
                        ' has no required integer digit, so an average of 0.5 prints as ".5".
                        TmpStr = TmpStr & Format(TmpRun / CntRun, "#.0") & vbCrLf
                    Else : TmpStr = TmpStr & "-.-" & vbCrLf
                    End If
                End If
                ' These accumulators are declared once for the method, so they are cleared after
                ' every slot, empty ones included. Otherwise totals would carry into the next
                ' player.
                CntRun = 0
                LongRun = 0
                RushTD = 0
                TmpRun = 0
                AvgRun = 0
            Next PlayerCnt
            TmpStr = TmpStr & vbCrLf
        Next CurPlayer

        TmpStr = TmpStr & vbCrLf

        ' The section is appended, so text already in txtStats stays above it.
        txtStats.Text += TmpStr

        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Uses the same two passes as rushing, with VisRun, HomeRun, TmpRun, LongRun and RushTD
    ''' holding receiving values. Registration needs a nonzero RECEIVER, PLAY not 999, and
    ''' PASSRESULT not blk, inc or int.
    ''' </summary>
    Overloads Sub BrkReceivingX()
        'Receiving

        Dim CntRun, TmpRun, CntToss, TmpToss, LongRun As Short
        Dim AvgRun As Single, PlayCnt, PlayerCnt, LastPlay, TmpPlayer, RushTD As Short
        Dim VisRun(10), HomeRun(10) As Short
        Dim TmpStr, TmpStr2 As String
        Dim CurPlayer As Short

        Cursor = Cursors.WaitCursor

        txtStats.Visible = True
        txtStats2.Visible = False

        ' As in rushing, the scan ends at the first missing PLAYDATA element or missing child.
        ' Here that includes RECEIVER, PLAY or PASSRESULT.
        Do
            Try
                PlayCnt += 1
                If (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim) <> 0) And (Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PLAY").InnerText.Trim) <> 999) _
                And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim = "blk" _
                And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim = "inc" _
                And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim = "int" Then
                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim) <= 100 Then
                        For PlayerCnt = 1 To 10
                            If VisRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim Then Exit For
                            If VisRun(PlayerCnt) = 0 Then
                                VisRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim
                                Exit For
                            End If
                        Next PlayerCnt
                    ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim) <= 200 Then
                        For PlayerCnt = 1 To 10
                            If HomeRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim Then Exit For
                            If HomeRun(PlayerCnt) = 0 Then
                                HomeRun(PlayerCnt) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim
                                Exit For
                            End If
                        Next PlayerCnt
                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop

        ' This gives the number of plays read before the failing index, as in the rushing pass.
        LastPlay = PlayCnt - 1

        ' TmpStr starts as Nothing, so this leading vbCrLf becomes a blank line between this
        ' section and text already in txtStats.
        TmpStr += vbCrLf
        TmpStr += "Receiving" & vbCrLf

        For CurPlayer = 1 To 2
            If CurPlayer = 1 Then
                TmpStr += txtVisitor.Text & vbCrLf
            Else : TmpStr += txtHome.Text & vbCrLf
            End If
            TmpStr = TmpStr & "Receiver" & Space(30 - Len("Receiver")) & "Rec" & Space(7 - Len("Rec")) & "Yds" & Space(7 - Len("Yds")) & "Lng" & Space(7 - Len("Lng")) & "TDs" & Space(7 - Len("TDs")) & "Avg" & Space(7 - Len("Avg")) & vbCrLf

            For PlayerCnt = 1 To 10
                If CurPlayer = 1 Then TmpPlayer = VisRun(PlayerCnt) Else TmpPlayer = HomeRun(PlayerCnt)
                PlayCnt = 0
                If TmpPlayer <> 0 Then
                    Do
                        PlayCnt = PlayCnt + 1
                        Try
                            ' The tally also drops sak plays, PLAY 998 and two-point tries marked
                            ' 2P or 2N. A receiver registered only on such plays gets a row with 0
                            ' catches.
                            If TmpPlayer = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "RECEIVER").InnerText.Trim) _
                            And Not Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PLAY").InnerText.Trim) = 999 _
                            And Not Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PLAY").InnerText.Trim) = 998 _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim = "sak" _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim = "inc" _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim = "blk" _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim = "int" _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "FIRSTDOWN").InnerText.Trim = "2P" _
                            And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "FIRSTDOWN").InnerText.Trim = "2N" Then
                                ' Yards are read from PASSRESULT itself. Val of a numeric entry
                                ' gives the gain, and the code filter above keeps entries like inc
                                ' or int out of the sum.
                                TmpRun = TmpRun + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim)
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim) > LongRun Then LongRun = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "PASSRESULT").InnerText.Trim)
                                CntRun += 1
                                ' A receiving touchdown counts only when FIRSTDOWN is TD and
                                ' TURNOVER is not F, the same rule as rushing.
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "FIRSTDOWN").InnerText.Trim = "TD" And Not xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayCnt & "]" & "/" & "TURNOVER").InnerText.Trim = "F" Then RushTD += 1
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop Until PlayCnt >= LastPlay
                    ' Each field is padded after its value, and names must fit in 30 characters
                    ' for the Space call to get a non-negative count.
                    TmpStr = TmpStr & PlayerNames(TmpPlayer) & Space(30 - Len(PlayerNames(TmpPlayer))) & Str(CntRun) & Space(6 - Len(CntRun.ToString)) & Str(TmpRun) & Space(6 - Len(TmpRun.ToString)) & Str(LongRun) & Space(6 - Len(LongRun.ToString)) & Str(RushTD) & Space(6 - Len(RushTD.ToString))
                    If Not CntRun = 0 Then
                        ' For example, 60 yards on 4 catches prints "15.0". Zero catches prints
                        ' "-.-" instead of dividing.
                        TmpStr = TmpStr & Format(TmpRun / CntRun, "#.0") & vbCrLf
                    Else : TmpStr = TmpStr & "-.-" & vbCrLf
                    End If
                End If
                ' These are cleared after every slot so the next receiver's totals start from
                ' zero.
                CntRun = 0
                LongRun = 0
                RushTD = 0
                TmpRun = 0
                AvgRun = 0
            Next PlayerCnt
            TmpStr = TmpStr & vbCrLf
        Next CurPlayer

        TmpStr = TmpStr & vbCrLf

        ' Appended after whatever txtStats already holds, such as a rushing section written
        ' earlier.
        txtStats.Text += TmpStr

        Cursor = Cursors.Default

    End Sub

End Class
