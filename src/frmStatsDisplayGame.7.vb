' Builds a passing stat card for both teams from the play-by-play XML in xmlStats and appends it
' to txtStats. A first pass walks the PLAYDATA nodes until a lookup fails, collecting up to ten
' distinct passer numbers per side and counting the plays read. A second pass takes each collected
' passer and rescans every play to total attempts, completions, yards, longest gain, touchdowns,
' interceptions and sacks. It then writes a padded text row with completion percentage, yards per
' attempt and a clamped four-part rating, labelled from PlayerNames.
Option Strict Off
Option Explicit On

Partial Public Class frmStatsDisplayGame
    Inherits System.Windows.Forms.Form

#Region "Passing"

    Public Sub BrkPassingX()
        Dim Attempts, Completions As Short
        Dim CompletionPct As Single
        Dim yards, longest As Short
        Dim ints As Short
        Dim tds As Short
        Dim PlayerNumber As Short
        Dim X, Z As Short
        ' Only slots 1 to 10 are used. A value of 0 marks an empty slot, so index 0 is never read.
        Dim OppsVisitor(10) As Short
        Dim OppsHome(10) As Short
        Dim OppsNumber As Short
        Dim VorH As Short
        Dim CardString As String
        Dim cmpPct, avgGain, InterceptionPct, TdPct, Rating As Single
        Dim sacks, sackyards As Short
        Dim PlayResult As String
        Me.Cursor = Cursors.WaitCursor
        txtStats.Visible = True
        txtStats2.Visible = False
        ' This loop ends only through the Catch. Once PlayerNumber passes the last PLAYDATA node,
        ' SelectSingleNode returns Nothing and reading InnerText throws. Any other exception on a
        ' node also ends the scan at that point.
        Do
            Try
                PlayerNumber = PlayerNumber + 1
                ' Plays with passer 0 or a PLAY code of 999 add no passer to the tables.
                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PASSER").InnerText.Trim()) <> 0 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PLAY").InnerText.Trim()) <> 999 Then
                    If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PASSER").InnerText.Trim()) <= 100 Then
                        X = 1 'looks for an open slot in the table
                        Do
                            ' If the passer already has a slot, the search stops here. When all
                            ' ten slots hold other passers, this passer is dropped and gets no row
                            ' on the card.
                            If OppsVisitor(X) = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PASSER").InnerText.Trim()) Then Exit Do
                            If OppsVisitor(X) = 0 Then
                                OppsVisitor(X) = CShort(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PASSER").InnerText.Trim())
                                Exit Do
                            End If
                            X = X + 1
                        Loop Until X > 10
                    ElseIf Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PASSER").InnerText.Trim()) <= 200 Then
                        X = 1
                        'looks for an open slot in the table
                        Do
                            If OppsHome(X) = CDbl(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PASSER").InnerText.Trim()) Then Exit Do
                            If OppsHome(X) = 0 Then
                                OppsHome(X) = CShort(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & PlayerNumber & "]/PASSER").InnerText.Trim())
                                Exit Do
                            End If
                            X = X + 1
                        Loop Until X > 10
                    End If
                End If
            Catch
                Exit Do
            End Try
        Loop
        ' PlayerNumber stopped at the first node that failed, so this is the number of plays read.
        ' For example, 150 plays fail at index 151, giving 150.
        OppsNumber = PlayerNumber - 1
        CardString = "Passing" & vbNewLine
        For VorH = 1 To 2
            If VorH = 1 Then
                CardString = CardString & txtVisitor.Text & vbNewLine
            Else
                CardString = CardString & txtHome.Text & vbNewLine
            End If
            ' The passer name column is 30 characters wide, and every other heading is padded to
            ' 7.
            CardString = CardString & "Passer" & Space(30 - Len("Passer")) & "Att" & Space(7 - Len("Att")) & "Comp" & Space(7 - Len("Comp")) & "Pct" & Space(7 - Len("Pct")) & "Int" & Space(7 - Len("Int")) & "Yds" & Space(7 - Len("Yds")) & "Lng" & Space(7 - Len("Lng")) & "TDs" & Space(7 - Len("TDs")) & "Sack" & Space(7 - Len("Sack")) & "Yds L" & Space(7 - Len("Yds L")) & "Avg" & Space(7 - Len("Avg")) & "Rat" & Space(7 - Len("Rat")) & vbNewLine
            For X = 1 To 10
                If VorH = 1 Then
                    PlayerNumber = OppsVisitor(X)
                Else
                    PlayerNumber = OppsHome(X)
                End If
                ' A zero slot is empty and prints no row, but the reset further down still runs
                ' for it.
                If PlayerNumber Then
                    Z = 0
                    ' Z is incremented before use, so plays 1 through OppsNumber are all checked.
                    Do
                        Z = Z + 1
                        Try
                            ' Besides matching the passer, this excludes PLAY codes 999 and 998
                            ' and two-point tries marked 2P or 2N.
                            If PlayerNumber = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PASSER").InnerText.Trim()) And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PLAY").InnerText.Trim()) <> 999 And Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PLAY").InnerText.Trim()) <> 998 And CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/FIRSTDOWN").InnerText.Trim()) <> "2P" And CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/FIRSTDOWN").InnerText.Trim()) <> "2N" Then
                                ' Val of a text result such as inc or sak is 0, so only numeric
                                ' gains can raise the longest. Since longest starts at 0, a
                                ' negative gain never becomes the longest.
                                If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PASSRESULT").InnerText.Trim()) > longest Then longest = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PASSRESULT").InnerText.Trim()))
                                If CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/FIRSTDOWN").InnerText.Trim()) = "TD" And CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/TURNOVER").InnerText.Trim()) <> "I" And CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/TURNOVER").InnerText.Trim()) <> "F" Then
                                    tds = tds + 1
                                End If
                                PlayResult = CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PASSRESULT").InnerText.Trim())
                                Select Case PlayResult
                                    Case "inc", "blk"
                                        Attempts += 1
                                    Case "int"
                                        Attempts += 1
                                    Case "sak"
                                        sacks = sacks + 1
                                        sackyards = sackyards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/SACKRESULT").InnerText.Trim())
                                    Case Else
                                        ' A numeric result of 0 counts as a completion only when
                                        ' PENALTYRESULT is empty. When a penalty is recorded, the
                                        ' play adds no attempt, and the 0 yards added below change
                                        ' nothing.
                                        If Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PASSRESULT").InnerText.Trim()) = 0 Then
                                            If CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PENALTYRESULT").InnerText.Trim()) = "" Then
                                                Attempts += 1
                                                Completions += 1
                                            End If
                                        Else
                                            Attempts += 1
                                            Completions += 1
                                        End If
                                        yards = yards + Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/PASSRESULT").InnerText.Trim())
                                End Select
                                ' Interceptions come from the TURNOVER field, apart from the
                                ' PASSRESULT case above.
                                If CStr(xmlStats.SelectSingleNode("/STATSDATA/PLAYDATA[" & Z & "]/TURNOVER").InnerText.Trim()) = "I" Then ints = ints + 1
                            End If
                        Catch
                            Exit Do
                        End Try
                    Loop Until Z >= OppsNumber
                    ' Str puts a leading space before non-negative numbers, while the padding is
                    ' measured on the digits alone.
                    CardString = CardString & PlayerNames(PlayerNumber) & Space(30 - Len(PlayerNames(PlayerNumber))) & Str(Attempts) & Space(7 - Len(Attempts.ToString())) & Str(Completions) & Space(7 - Len(Completions.ToString()))
                    If Attempts Then
                        ' For example, 12 completions in 20 attempts prints 60.0.
                        CardString = CardString & Format((Completions * 100) / Attempts, "#.0") & Space(6 - Len(Format(Completions * 100 / Attempts, "#.0")))
                    Else
                        CardString = CardString & " -.-" & Space(6 - Len(" -.-"))
                    End If
                    CardString = CardString & Str(ints) & Space(6 - Len(ints.ToString())) & Str(yards) & Space(6 - Len(yards.ToString())) & Str(longest) & Space(6 - Len(longest.ToString())) & Str(tds) & Space(6 - Len(tds.ToString())) & sacks.ToString() & Space(7 - Len(sacks.ToString())) & sackyards.ToString() & Space(7 - Len(sackyards.ToString()))
                    If Attempts Then
                        CardString = CardString & Format((yards) / (Attempts), "#.0") & Space(6 - Len(Format((yards) / (Attempts), "#.0")))
                    Else
                        CardString = CardString & " -.-   " & Space(6 - Len(" -.-  "))
                    End If
                    If Attempts Then
                        ' Each of the four parts is clamped to 0 to 2.375, and their sum times 100
                        ' over 6 is the rating, so the maximum is 158.3. For example, 12 of 20 for
                        ' 150 yards, 1 TD and 1 interception gives 1.5, 1.125, 1 and 1.125. These
                        ' sum to 4.75, which prints as 79.2.
                        cmpPct = ((Completions / Attempts) - 0.3) / 0.2
                        If cmpPct < 0 Then cmpPct = 0
                        If cmpPct > 2.375 Then cmpPct = 2.375
                        avgGain = ((yards) / Attempts - 3) / 4
                        If avgGain < 0 Then avgGain = 0
                        If avgGain > 2.375 Then avgGain = 2.375
                        TdPct = (tds / Attempts) / 0.05
                        If TdPct < 0 Then TdPct = 0
                        If TdPct > 2.375 Then TdPct = 2.375
                        InterceptionPct = (0.095 - (ints / Attempts)) / 0.04
                        If InterceptionPct < 0 Then InterceptionPct = 0
                        If InterceptionPct > 2.375 Then InterceptionPct = 2.375
                        Rating = (cmpPct + avgGain + TdPct + InterceptionPct) * 100 / 6
                    Else
                        Rating = 0
                    End If
                    CardString = CardString & Format(Rating, "#.0") & vbNewLine
                End If
                ' The counters are shared by all passers, so they are cleared after every slot.
                ' Without this, the next row would include the previous passer's totals.
                Attempts = 0 : Completions = 0 : longest = 0 : tds = 0 : yards = 0 : CompletionPct = 0 : ints = 0 : avgGain = 0 : cmpPct = 0 : TdPct = 0 : InterceptionPct = 0 : Rating = 0 : sacks = 0 : sackyards = 0
            Next X
            CardString = CardString & vbNewLine
        Next
        CardString = CardString & vbNewLine
        ' The card is appended, so any text already in txtStats is kept.
        Me.txtStats.Text = Me.txtStats.Text & CardString
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
