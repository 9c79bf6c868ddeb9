' Builds the kick-off return and punt return tables for one game from the PLAYDATA nodes in
' xmlStats and appends them as fixed-width text to txtStats. Each section makes two passes over
' the plays. The first pass collects up to ten distinct returner codes per side: codes 1–100 go
' into one list, printed under txtVisitor, and codes 101–200 into another, printed under txtHome.
' The second pass rescans every play for each collected code to total returns, yards, longest,
' touchdowns and, for punts, fair catches.
Imports System.Xml
Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One set of counters is shared by every player in both sections, so it must be zeroed after
    ''' each player is handled. Otherwise the next player's line would include the previous player's
    ''' totals.
    ''' </summary>
    Public Sub BrkReturnsX()
        Dim Returns As Short, FairCatches As Short, Yards As Short
        Dim cntStats As Single
        Dim I As Short, G As Short, Teams As Short
        Dim J As Integer
        Dim PlayerCode As Short
        Dim NextLine As String
        Dim LongLen As Short, TouchDowns As Short
        ' Only slots 1 to 10 are used and index 0 is ignored. A value of 0 marks a free slot, so
        ' the first zero ends the list. An eleventh distinct returner on one side is silently left
        ' out.
        Dim KickReturner(10) As Short, PuntReturner(10) As Short
        Dim KickInsides(10) As Short, PuntInsides(10) As Short

        ' The text box stays hidden while the report is built, so the wait cursor is the only sign
        ' of progress during the repeated XPath scans.
        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False

        G = 0
        ' XPath positions start at 1. The loop has no end test of its own: once G passes the last
        ' PLAYDATA, SelectSingleNode returns Nothing, .InnerText throws, and the Catch leaves the
        ' loop.
        Do
            Try
                G = G + 1

                ' A returner of 0 means the play had no kick-off return. Plays whose PLAY value is
                ' 999 are skipped here and in every later scan.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/KORETURNER").InnerText.Trim) <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PLAY").InnerText.Trim()) <> 999 Then

                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/KORETURNER").InnerText.Trim.Trim()) <= 100 Then
                        'Inside the 20's
                        For I = 1 To 10
                            ' This is a find-or-append step. Stopping at a matching slot prevents
                            ' duplicates, and stopping at the first empty slot adds the new code
                            ' there. For example, the sequence 5, 7, 5 leaves the slots as 5, 7,
                            ' 0, and so on.
                            If KickInsides(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/KORETURNER").InnerText.Trim() Then
                                Exit For
                            ElseIf KickInsides(I) = 0 Then
                                KickInsides(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/KORETURNER").InnerText.Trim()
                                Exit For
                            End If
                        Next I
                    ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/KORETURNER").InnerText.Trim.Trim()) <= 200 Then
                        For I = 1 To 10
                            If KickReturner(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/KORETURNER").InnerText.Trim() Then
                                Exit For
                            ElseIf KickReturner(I) = 0 Then
                                KickReturner(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/KORETURNER").InnerText.Trim()
                                Exit For
                            End If
                        Next I

                    End If
                End If
            Catch Ex As Exception

                Exit Do

            End Try
        Loop

        NextLine = NextLine & "KO Returns" & vbCrLf

        For Teams = 1 To 2
            If Teams = 1 Then
                NextLine = NextLine & txtVisitor.Text & vbCrLf
            Else
                NextLine = NextLine & txtHome.Text & vbCrLf
            End If
            ' Each header label is padded to a fixed column: 30 characters for the name and 7 for
            ' each numeric column.
            NextLine = NextLine & "Kick Returner" & Space(30 - Len("Kick Returner")) & "Ret" & Space(7 - Len("Ret")) & "Yds" & Space(7 - Len("Yds")) & "Lng" & Space(7 - Len("Lng")) & "TDs" & Space(7 - Len("TDs")) & "Avg" & Space(7 - Len("Avg")) & vbCrLf

            For G = 1 To 10
                If Teams = 1 Then
                    PlayerCode = KickInsides(G)
                Else
                    PlayerCode = KickReturner(G)
                End If
                If PlayerCode <> 0 Then
                    I = 0
                    Do
                        I = I + 1
                        Try
                            ' The loop has no end check of its own and relies on the Catch below,
                            ' as in the collection pass. Only plays with a non-empty
                            ' KORETURNRESULT are counted.
                            If PlayerCode = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/KORETURNER").InnerText.Trim()) And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/PLAY").InnerText.Trim() <> "999" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/KORETURNRESULT").InnerText.Trim() <> "" Then
                                Yards = Yards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/KORETURNRESULT").InnerText.Trim())
                                ' LongLen starts at 0, so a player whose returns are all negative
                                ' is shown with a longest return of 0.
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/KORETURNRESULT").InnerText.Trim()) > LongLen Then LongLen = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/KORETURNRESULT").InnerText.Trim())
                                Returns = Returns + 1
                                ' A return counts as a touchdown only when FIRSTDOWN is "TD" and
                                ' TURNOVER is not "F".
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/FIRSTDOWN").InnerText.Trim() = "TD" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/TURNOVER").InnerText.Trim() <> "F" Then TouchDowns = TouchDowns + 1
                            End If
                        Catch Ex As Exception
                            Exit Do
                        End Try
                    Loop

                    ' Str puts a leading space before non-negative numbers, but the padding is
                    ' based on ToString, which has no space. For example, Returns = 3 gives " 3"
                    ' plus 6 spaces, 8 characters in all.
                    NextLine = NextLine & PlayerNames(PlayerCode) & Space(30 - Len(PlayerNames(PlayerCode))) & Str(Returns) & Space(7 - Len(Returns.ToString)) & Str(Yards) & Space(7 - Len(Yards.ToString)) & Str(LongLen) & Space(7 - Len(LongLen.ToString)) & Str(TouchDowns) & Space(7 - Len(TouchDowns.ToString))
                    If Returns <> 0 Then
                        ' The average is yards per return. For example, 45 yards on 2 returns
                        ' gives "22.5". The "#.0" format drops a leading zero, so 1 yard on 2
                        ' returns gives ".5".
                        NextLine = NextLine & Format(CDbl(Yards) / CDbl(Returns), "#.0") & Space(6 - Len(Format(CDbl(Yards) / CDbl(Returns), "#.0"))) & vbCrLf
                    Else
                        NextLine = NextLine & "-.-" & Space(6 - Len("-.-")) & vbCrLf
                    End If
                    ' This reset is required because the same counters are reused for the next
                    ' code in the list and for the punt section.
                    Returns = 0
                    LongLen = 0
                    TouchDowns = 0
                    Yards = 0
                    cntStats = 0
                End If
            Next G
            NextLine = NextLine & vbCrLf
        Next Teams
        NextLine = NextLine & vbCrLf
        G = 0
        Do
            Try
                G = G + 1

                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PTRETURNER").InnerText.Trim) <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PLAY").InnerText.Trim()) <> 999 Then

                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PTRETURNER").InnerText.Trim) <= 100 Then
                        'Inside the 20's
                        For I = 1 To 10
                            If PuntInsides(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PTRETURNER").InnerText.Trim() Then
                                Exit For
                            ElseIf PuntInsides(I) = 0 Then
                                PuntInsides(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PTRETURNER").InnerText.Trim()
                                Exit For
                            End If
                        Next I
                    ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PTRETURNER").InnerText.Trim) <= 200 Then
                        For I = 1 To 10
                            If PuntReturner(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PTRETURNER").InnerText.Trim() Then
                                Exit For
                            ElseIf PuntReturner(I) = 0 Then
                                PuntReturner(I) = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(G) & "]/PTRETURNER").InnerText.Trim()
                                Exit For
                            End If
                        Next I

                    End If
                End If
            Catch Ex As Exception

                Exit Do

            End Try
        Loop
        ' When the scan stops, G is the first index whose lookup threw. J is therefore the last
        ' index read, which is the end bound for the punt totals loop.
        J = G - 1

        NextLine = NextLine & vbCrLf & "Punt Returns" & vbCrLf

        For Teams = 1 To 2
            If Teams = 1 Then
                NextLine = NextLine & txtVisitor.Text & vbCrLf
            Else
                NextLine = NextLine & txtHome.Text & vbCrLf
            End If
            NextLine = NextLine & "Punt Returner" & Space(30 - Len("Punt Returner")) & "Ret" & Space(7 - Len("Ret")) & "FC" & Space(7 - Len("FC")) & "Yds" & Space(7 - Len("Yds")) & "Lng" & Space(7 - Len("Lng")) & "TDs" & Space(7 - Len("TDs")) & "Avg" & vbCrLf

            ' Punt lines use 6-character numeric columns and an extra FC column, so the punt table
            ' is laid out differently from the KO table.
            For G = 1 To 10
                If Teams = 1 Then
                    PlayerCode = PuntInsides(G)
                Else
                    PlayerCode = PuntReturner(G)
                End If
                ' A code is in the list only if some play up to J contained it, so J is at least 1
                ' whenever the Do loop below runs.
                If PlayerCode <> 0 Then
                    I = 0
                    Do
                        I = I + 1
                        If PlayerCode = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/PTRETURNER").InnerText.Trim()) And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/PLAY").InnerText.Trim()) <> 999 Then
                            Dim PR As String
                            PR = xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/PTRETURNRESULT").InnerText.Trim()

                            ' A result of "fc" adds a fair catch. The listed codes and an empty
                            ' result count as neither a return nor yards. Any other text is taken
                            ' as return yards through Val.
                            If PR = "fc" Then
                                FairCatches = FairCatches + 1
                            ElseIf PR = "nr" Then
                            ElseIf PR = "ob" Then
                            ElseIf PR = "tb" Then
                            ElseIf PR = "" Then
                            ElseIf PR = "blk" Then
                            Else
                                Yards = Yards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/PTRETURNRESULT").InnerText.Trim())
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/PTRETURNRESULT").InnerText.Trim()) > LongLen Then LongLen = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/PTRETURNRESULT").InnerText.Trim())
                                Returns = Returns + 1
                                If xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/FIRSTDOWN").InnerText.Trim() = "TD" And xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & CStr(I) & "]/TURNOVER").InnerText.Trim() <> "F" Then TouchDowns = TouchDowns + 1

                            End If
                        End If
                    Loop Until I = J
                    ' A returner is printed only if they have returns, yards or fair catches. A
                    ' returner whose punts all ended in one of the skipped results gets no line.
                    If Returns <> 0 Or Yards <> 0 Or FairCatches <> 0 Then
                        NextLine = NextLine & PlayerNames(PlayerCode) & Space(30 - Len(PlayerNames(PlayerCode))) & Str(Returns) & Space(6 - Len(Returns.ToString)) & Str(FairCatches) & Space(6 - Len(FairCatches.ToString)) & Str(Yards) & Space(6 - Len(Yards.ToString)) & Str(LongLen) & Space(6 - Len(LongLen.ToString)) & Str(TouchDowns) & Space(6 - Len(TouchDowns.ToString))
                        If Returns <> 0 Then
                            NextLine = NextLine & Format(CDbl(Yards) / CDbl(Returns), "#.0") & vbCrLf
                        Else
                            ' This case is reached when a player has only fair catches, for
                            ' example 0 returns and 2 fair catches.
                            NextLine = NextLine & " -.-" & vbCrLf
                        End If
                    End If
                    FairCatches = 0
                    Returns = 0
                    LongLen = 0
                    TouchDowns = 0
                    Yards = 0
                    cntStats = 0
                End If
            Next G
            NextLine = NextLine & vbCrLf
        Next Teams
        NextLine = NextLine & vbCrLf
        ' The finished text is appended to what is already in txtStats, so any earlier content in
        ' the box is kept.
        txtStats.Text = txtStats.Text & NextLine
        Me.Cursor = Cursors.Default
    End Sub

End Class
