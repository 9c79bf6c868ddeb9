' Adjusts a pending play result code using a speed comparison between the carrier and certain
' defenders, and maps a combined player index to a team's number. CheckBreakaway reloads the stats
' XML and reads the carrier's offensive zone. It then either stops early, when a defender sits in
' one of the zones listed for that carrier zone, or sums the SPEED values of defenders in a second
' set of zones. The carrier's SPEED minus that sum picks one table, which rewrites the shared
' ResultNumber. OZone, DZone, Carrier, OffenseNumber and DefenseNumber must already hold the
' current play before it is called.
Imports System.Media
Imports System.Xml
Partial Module TheStuff
    ''' <summary>
    ''' ResultNumber is left unchanged when the sub exits early, when SpeedDif is 0, or when the
    ''' code is not one of the ten listed strings.
    ''' </summary>
    Public Sub CheckBreakaway()
        ' The file is reloaded on every call, so speeds come from its current contents. PLAYER[n]
        ' in the queries below is a 1-based XPath position, and a number with no matching node
        ' makes SelectSingleNode return Nothing, so the InnerText access throws.
        xmlStats.Load(StatsBritero.StatsFile)
        ' DefSpeed is a Short, so each running total is rounded to a whole number when it is
        ' stored back; for example, 0 plus a speed of 4.6 is stored as 5.
        Dim DefSpeed As Short
        Dim t As Short
        ' check if there are no defenders in the deep hole
        Select Case OZone(Carrier)
            ' Each carrier zone checks all eleven defender slots. A defender in the first listed
            ' zones ends the sub, and otherwise defenders in the second listed zones add their
            ' speeds.
            Case Is = 14 ' outside wide left
                For t = 0 To 10
                    ' Exiting here discards any speed already summed from earlier slots.
                    If DZone(t) = 8 Or DZone(t) = 23 Then Exit Sub ' defensive player in smashmouth held
                    If DZone(t) = 15 Or DZone(t) = 16 Then DefSpeed += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(DefenseNumber(t)) & "]/SPEED").InnerText.Trim)
Cont_5:       Next t
            ' This case matches either 38 or 39, because the Is applies only to the first value.
            Case Is = 38, 39 ' outside wide right
                For t = 0 To 10
                    If DZone(t) = 10 Or DZone(t) = 11 Or DZone(t) = 12 Then Exit Sub ' defensive player in smashmouth held
                    If DZone(t) = 17 Or DZone(t) = 18 Then DefSpeed += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(DefenseNumber(t)) & "]/SPEED").InnerText.Trim)
Cont_6:       Next t
            Case Is = 16 ' inside strong area outside tackle
                For t = 0 To 10
                    If DZone(t) = 14 Or DZone(t) = 24 Then Exit Sub ' defensive player in smashmouth area
                    If DZone(t) = 19 Or DZone(t) = 20 Then DefSpeed += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(DefenseNumber(t)) & "]/SPEED").InnerText.Trim)
Cont_7:       Next t
            Case Is = 17, 18
                For t = 0 To 10
                    If DZone(t) = 15 Or DZone(t) = 16 Then Exit Sub ' defensive player in smashmouth area
                    If DZone(t) = 21 Or DZone(t) = 22 Then DefSpeed += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(DefenseNumber(t)) & "]/SPEED").InnerText.Trim)
Cont_8:       Next t
            ' Carrier zones 17 through 24 all sum zones 21 and 22; only their exit zones differ.
            Case Is = 19, 20, 21, 22
                For t = 0 To 10
                    If DZone(t) = 17 Or DZone(t) = 18 Then Exit Sub ' defensive player in smashmouth area
                    If DZone(t) = 21 Or DZone(t) = 22 Then DefSpeed += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(DefenseNumber(t)) & "]/SPEED").InnerText.Trim)
Cont_9:       Next t
            Case Is = 23, 24
                For t = 0 To 10
                    If DZone(t) = 19 Or DZone(t) = 20 Then Exit Sub ' defensive player in smashmouth area
                    If DZone(t) = 21 Or DZone(t) = 22 Then DefSpeed += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(DefenseNumber(t)) & "]/SPEED").InnerText.Trim)
Cont_10:      Next t
        ' Zones 25 and 26 only check for an exit and add no speed, so the fallback below does the
        ' summing.
        Case Is = 25, 26
            For t = 0 To 10
                If DZone(t) = 21 Or DZone(t) = 22 Then Exit Sub
            Next
        End Select
        ' This also runs for carrier zones not listed above, summing zones 21 and 22. If no
        ' defender is there either, DefSpeed stays 0 and the carrier's full speed becomes the
        ' difference.
        If DefSpeed = 0 Then
            For t = 0 To 10
                If DZone(t) = 21 Or DZone(t) = 22 Then DefSpeed += Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(DefenseNumber(t)) & "]/SPEED").InnerText.Trim)
Cont_11:      Next t
        End If

        ' For example, a carrier speed of 7 against one defender of speed 4 gives 3, so "41"
        ' becomes "51". Defenders of 4 and 3 give 0, and the code stays as it is.
        Dim SpeedDif As Double = Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & CStr(OffenseNumber(Carrier)) & "]/SPEED").InnerText.Trim) - DefSpeed

        ' Codes are ordered 11, 21, 31, 41, 51, 61, 71, 81, 89, 91. Here the first three rise
        ' three steps, and every code from 41 up, 91 included, becomes 89.
        If SpeedDif >= 5 Then
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "41"
                Case Is = "21" : ResultNumber = "51"
                Case Is = "31" : ResultNumber = "61"
                Case Is = "41" : ResultNumber = "89"
                Case Is = "51" : ResultNumber = "89"
                Case Is = "61" : ResultNumber = "89"
                Case Is = "71" : ResultNumber = "89"
                Case Is = "81" : ResultNumber = "89"
                Case Is = "89" : ResultNumber = "89"
                Case Is = "91" : ResultNumber = "89"
            End Select
        ElseIf SpeedDif = 4 Then
            ' Codes 11 to 41 rise two steps, and 51 and above become 89.
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "31"
                Case Is = "21" : ResultNumber = "41"
                Case Is = "31" : ResultNumber = "51"
                Case Is = "41" : ResultNumber = "61"
                Case Is = "51" : ResultNumber = "89"
                Case Is = "61" : ResultNumber = "89"
                Case Is = "71" : ResultNumber = "89"
                Case Is = "81" : ResultNumber = "89"
                Case Is = "89" : ResultNumber = "89"
                Case Is = "91" : ResultNumber = "89"
            End Select
        ElseIf SpeedDif = 3 Then
            ' Codes 11 to 51 rise one step, and 61 and above become 89.
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "21"
                Case Is = "21" : ResultNumber = "31"
                Case Is = "31" : ResultNumber = "41"
                Case Is = "41" : ResultNumber = "51"
                Case Is = "51" : ResultNumber = "61"
                Case Is = "61" : ResultNumber = "89"
                Case Is = "71" : ResultNumber = "89"
                Case Is = "81" : ResultNumber = "89"
                Case Is = "89" : ResultNumber = "89"
                Case Is = "91" : ResultNumber = "89"
            End Select
        ElseIf SpeedDif = 2 Then
            ' Codes 11 to 61 rise one step, and 71 and above become 89.
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "21"
                Case Is = "21" : ResultNumber = "31"
                Case Is = "31" : ResultNumber = "41"
                Case Is = "41" : ResultNumber = "51"
                Case Is = "51" : ResultNumber = "61"
                Case Is = "61" : ResultNumber = "71"
                Case Is = "71" : ResultNumber = "89"
                Case Is = "81" : ResultNumber = "89"
                Case Is = "89" : ResultNumber = "89"
                Case Is = "91" : ResultNumber = "89"
            End Select
        ElseIf SpeedDif = 1 Then
            ' Codes 11 to 71 rise one step, and 81 and above become 89.
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "21"
                Case Is = "21" : ResultNumber = "31"
                Case Is = "31" : ResultNumber = "41"
                Case Is = "41" : ResultNumber = "51"
                Case Is = "51" : ResultNumber = "61"
                Case Is = "61" : ResultNumber = "71"
                Case Is = "71" : ResultNumber = "81"
                Case Is = "81" : ResultNumber = "89"
                Case Is = "89" : ResultNumber = "89"
                Case Is = "91" : ResultNumber = "89"
            End Select
        ElseIf SpeedDif = 0 Then
        ElseIf SpeedDif = -1 Then
            ' Only "89" changes, dropping to "81"; every other code maps to itself.
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "11"
                Case Is = "21" : ResultNumber = "21"
                Case Is = "31" : ResultNumber = "31"
                Case Is = "41" : ResultNumber = "41"
                Case Is = "51" : ResultNumber = "51"
                Case Is = "61" : ResultNumber = "61"
                Case Is = "71" : ResultNumber = "71"
                Case Is = "81" : ResultNumber = "81"
                Case Is = "89" : ResultNumber = "81"
                Case Is = "91" : ResultNumber = "91"
            End Select
        ElseIf SpeedDif = -2 Then
            ' Each code drops one step, with "11" held at the floor and "91" left as it is.
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "11"
                Case Is = "21" : ResultNumber = "11"
                Case Is = "31" : ResultNumber = "21"
                Case Is = "41" : ResultNumber = "31"
                Case Is = "51" : ResultNumber = "41"
                Case Is = "61" : ResultNumber = "51"
                Case Is = "71" : ResultNumber = "61"
                Case Is = "81" : ResultNumber = "71"
                Case Is = "89" : ResultNumber = "81"
                Case Is = "91" : ResultNumber = "91"
            End Select
        ElseIf SpeedDif = -3 Then
            ' Each code drops two steps with a floor at "11", so "91" becomes "81".
            Select Case ResultNumber
                Case Is = "11" : ResultNumber = "11"
                Case Is = "21" : ResultNumber = "11"
                Case Is = "31" : ResultNumber = "11"
                Case Is = "41" : ResultNumber = "21"
                Case Is = "51" : ResultNumber = "31"
                Case Is = "61" : ResultNumber = "41"
                Case Is = "71" : ResultNumber = "51"
                Case Is = "81" : ResultNumber = "61"
                Case Is = "89" : ResultNumber = "71"
                Case Is = "91" : ResultNumber = "81"
            End Select
        Else
            ' Differences of 5 or more share the top table, and whole differences from 4 to -3
            ' pick their own. Every other value uses this one, which drops each code four steps
            ' and floors at "11".
            Select Case ResultNumber
                ' For example, a SpeedDif of 4.5 or of -4 lands in this table, and "61" becomes
                ' "31".
                Case Is = "11" : ResultNumber = "11"
                Case Is = "21" : ResultNumber = "11"
                Case Is = "31" : ResultNumber = "11"
                Case Is = "41" : ResultNumber = "11"
                Case Is = "51" : ResultNumber = "21"
                Case Is = "61" : ResultNumber = "31"
                Case Is = "71" : ResultNumber = "41"
                Case Is = "81" : ResultNumber = "51"
                Case Is = "89" : ResultNumber = "61"
                Case Is = "91" : ResultNumber = "71"
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Returns 0 for 0, VisitNumber(x) for 1 through 100, and HomeNumber(x - 100) above 100, so 105
    ''' reads HomeNumber(5).
    ''' </summary>
    Public Function FindPlayer200(x As Short) As Short
        If x = 0 Then Return 0
        If x <= 100 Then Return VisitNumber(x) Else Return HomeNumber(x - 100)
    End Function
End Module
