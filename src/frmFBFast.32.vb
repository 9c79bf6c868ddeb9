' Rolls weather for the game from the climate numbers of the second TEAMDATA entry and the
' configured month, and maps a numeric code to a slot of the shared DZone table. SetWeather fills
' the form's Weather array and the WindFactor field, writes Weather into
' SETTINGSDATA/WEATHER/W[1..5] and saves the stats file, so xmlStats must be loaded first.
' ProximityFinder picks four candidate zone values for a code and passes them to ProximityFinder2.
' ProximityFinder2 returns the DZone index of the first candidate found, searching the candidates
' in order of priority.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form

    '### CODE CLEAR

    Sub SetWeather()

        Dim xmlE As XmlElement
        Dim j As Short
        Dim Temperature, Precipitation, Wind As String
        Dim s, qs As String
        Dim i As Short

        ' Every slot starts at 0, so with the WEATHER option off, or with a month not listed
        ' below, all five stored codes are 0.
        For j = 0 To 4
            Weather(j) = 0
        Next j

        ' Every node read here must exist, because SelectSingleNode returns Nothing for a missing
        ' path and reading InnerText from Nothing throws.
        If xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/WEATHER").InnerText.Trim = "ON" Then

            ' Val gives 0 for text that is not a number, so such a value leaves Weather(4) at 0.
            Weather(4) = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/TURF").InnerText.Trim)
            
            Select Case xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/MONTH").InnerText.Trim
            
                Case "JUNE", "JULY", "AUGUST"
                
                    ' Int(Rnd*100) gives 0 to 99, so a threshold T passes on T+1 of every 100
                    ' draws, and HOT 5 gives 51% hot. The ElseIf takes a new draw, so warm needs a
                    ' failed hot roll and then a second pass: with HOT 5 the threshold is 52.5,
                    ' which is about 0.49 x 0.53, or 26%.
                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 10) Then
                        Weather(0) = 2
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 10.5) Then
                        Weather(0) = 1
                    End If

                    ' Cold is never rolled in these months; Weather(1) is already 0 from the
                    ' reset.
                    Weather(1) = 0

                    ' Precipitation and wind each take their own draw, independent of temperature
                    ' and of each other, at 10 points of chance per unit of the stored value.
                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PRECIPITATION").InnerText.Trim) * 10) Then
                        Weather(2) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/WIND").InnerText.Trim) * 10) Then
                        Weather(3) = 1
                    End If

                Case "SEPTEMBER", "MAY"

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 10) Then
                        Weather(0) = 2
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 10.5) Then
                        Weather(0) = 1
                    Else
                        Weather(0) = 0
                    End If

                    Weather(1) = 0

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PRECIPITATION").InnerText.Trim) * 10) Then
                        Weather(2) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/WIND").InnerText.Trim) * 10) Then
                        Weather(3) = 1
                    End If

                Case "OCTOBER", "APRIL"

                    ' From here on cold is the third branch of the chain, so it is rolled only
                    ' when both hot and warm fail, and Weather(0) and Weather(1) are never both
                    ' non-zero.
                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 7.5) Then
                        Weather(0) = 2
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 8) Then
                        Weather(0) = 1
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/COLD").InnerText.Trim) * 2.5) Then
                        Weather(1) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PRECIPITATION").InnerText.Trim) * 10) Then
                        Weather(2) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/WIND").InnerText.Trim) * 10) Then
                        Weather(3) = 1
                    End If

                Case "NOVEMBER", "MARCH"

                    ' With HOT 1 the threshold is 0, but a draw of 0 still passes, which leaves a
                    ' 1 in 100 chance of hot.
                    If Int(VBMath.Rnd(1) * 100) <= ((Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) - 1) * 5) Then
                        Weather(0) = 2
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 5.5) Then
                        Weather(0) = 1
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/COLD").InnerText.Trim) * 5) Then
                        Weather(1) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PRECIPITATION").InnerText.Trim) * 10) Then
                        Weather(2) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/WIND").InnerText.Trim) * 10) Then
                        Weather(3) = 1
                    End If

                Case "DECEMBER"

                    If Int(VBMath.Rnd(1) * 100) <= ((Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) - 1) * 2.5) Then
                        Weather(0) = 2
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 3) Then
                        Weather(0) = 1
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/COLD").InnerText.Trim) * 7.5) Then
                        Weather(1) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PRECIPITATION").InnerText.Trim) * 10) Then
                        Weather(2) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/WIND").InnerText.Trim) * 10) Then
                        Weather(3) = 1
                    End If

                Case "JANUARY", "FEBRUARY"

                    ' HOT*0 is always 0, so hot comes only from a draw of exactly 0, a 1% chance
                    ' whatever HOT holds.
                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 0) Then
                        Weather(0) = 2
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/HOT").InnerText.Trim) * 0.5) Then
                        Weather(0) = 1
                    ElseIf Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/COLD").InnerText.Trim) * 10) Then
                        Weather(1) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/PRECIPITATION").InnerText.Trim) * 10) Then
                        Weather(2) = 1
                    End If

                    If Int(VBMath.Rnd(1) * 100) <= (Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/WIND").InnerText.Trim) * 10) Then
                        Weather(3) = 1
                    End If

            End Select

        End If

        ' Weather(4) of 0 means grass, and any other turf value reads as artificial turf.
        If Weather(4) = 0 Then s = "grass " Else s = "artificial turf "

        Select Case Weather(0)
            Case 0
                qs = "mild, "
            Case 1
                qs = "warm, "
            Case 2
                qs = "hot, "
        End Select

        ' A cold roll replaces the temperature word instead of adding to it, so the text then
        ' starts with "cold, ".
        Select Case Weather(1)
            Case 1
                qs = "cold, "
        End Select

        Select Case Weather(2)
            Case 0
                qs = qs & "clear, "
            Case 1
                ' Precipitation reads as snow only when cold was also rolled.
                If Weather(1) = 1 Then qs = qs & "snowy, " Else qs = qs & "rainy, "
        End Select

        Select Case Weather(3)
            Case 0
                qs = qs & "and calm."
            Case 1
                ' WindFactor is a form-level field, so it is refreshed only when wind is rolled
                ' and otherwise keeps its earlier value. Int(Rnd*10) gives 0 to 9, so each
                ' two-value band below has a 20% chance.
                WindFactor = Int(VBMath.Rnd(1) * 10)
                Select Case WindFactor
                    Case 0 To 1
                        qs = qs & "and gusty."
                    Case 2 To 3
                        qs = qs & "and windy."
                    Case 4 To 5
                        qs = qs & "with strong winds."
                    Case 6 To 7
                        qs = qs & "with wind speeds in excess of 25 mph."
                    Case 8 To 9
                        qs = qs & "with very strong winds in excess of 30 mph."
                End Select

        End Select
        
        For i = 0 To 4
            ' XPath positions start at 1, so Weather(0) goes to W[1] and Weather(4) to W[5]. Each
            ' W node must already exist, or setting InnerText fails on Nothing.
            xmlE = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/WEATHER/W[" & CStr(i + 1) & "]")
            xmlE.InnerText = Weather(i).ToString
        Next i

        ' Saving here writes the rolled codes to StatsBritero.StatsFile, so they last beyond the
        ' in-memory document.
        xmlStats.Save(StatsBritero.StatsFile)
       
    End Sub

    '### CODE CLEAR

    Function ProximityFinder(ByVal x As Short) As Integer

        ' Each case lists four DZone values in falling priority. A code that matches no case
        ' returns the Integer default of 0, which is also DZone's first index. For example, x 8
        ' searches for 1 first, then 2, 8 and 23.
        Select Case x
            Case 35, 28
                ProximityFinder = ProximityFinder2(2, 9, 8, 23)
            Case 29, 33
                ProximityFinder = ProximityFinder2(3, 10, 11, 12)
            Case 1, 30
                ProximityFinder = ProximityFinder2(4, 11, 10, 12)
            Case 31, 34
                ProximityFinder = ProximityFinder2(5, 11, 12, 13)
            Case 32, 36
                ProximityFinder = ProximityFinder2(6, 13, 14, 24)
            Case 8
                ProximityFinder = ProximityFinder2(1, 2, 8, 23)
            Case 20
                ProximityFinder = ProximityFinder2(7, 6, 14, 24)
            Case 7, 9, 13, 14
                ProximityFinder = ProximityFinder2(1, 8, 23, 2)
            Case 11, 12, 15, 16
                ProximityFinder = ProximityFinder2(7, 14, 24, 6)
            Case 17, 18
                ProximityFinder = ProximityFinder2(15, 16, 21, 23)
            Case 19, 21, 22
                ProximityFinder = ProximityFinder2(17, 18, 21, 22)
            Case 23, 24
                ProximityFinder = ProximityFinder2(19, 20, 22, 24)
            Case 38, 39
                ProximityFinder = ProximityFinder2(10, 11, 12, 17)
        End Select

    End Function

    '### CODE CLEAR
    Function ProximityFinder2(ByVal x As Short, ByVal y As Short, ByVal z As Short, ByVal zz As Short) As Integer

        Dim i As Short

        ' Each candidate is searched across all 11 slots before the next one is tried, so priority
        ' outranks position. With candidates (1, 2, ...), DZone(3) = 2 and DZone(5) = 1, the
        ' result is 5.
        For i = 0 To 10
            If GlobalBritero.DZone(i) = x Then
                Return i
            End If
        Next i

        For i = 0 To 10
            If GlobalBritero.DZone(i) = y Then
                Return i
            End If
        Next i

        For i = 0 To 10
            If GlobalBritero.DZone(i) = z Then
                Return i
            End If
        Next i

        For i = 0 To 10
            If GlobalBritero.DZone(i) = zz Then
                Return i
            End If
        Next i

        ' When none of the four values appears, the last slot, 10, is returned.
        Return 10

    End Function

End Class
