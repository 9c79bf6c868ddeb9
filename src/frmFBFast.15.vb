' Decides whether the ball carrier ends a play out of bounds, appending the result to
' GlobalBritero.PlayByPlay and, when he does, setting OutOfBounds and clearing
' GlobalBritero.TimeUsedHuddle. The check only runs late in a quarter: the remaining-time limit
' comes from the per-quarter STOPCLOCKOB values in xmlStats. Whether he gets out then depends on
' the speed setting, the play winner and whether the two dice match.
Imports System.Math
Imports System.Xml

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    Private Sub OutOfBoundsChecker()
        Dim intQuarter As Short = GlobalBritero.Quarter
        ' Later quarters reuse the fourth limit, so quarter 5 reads Q[4]; XPath positions start at
        ' 1, so Q[1] is the first quarter.
        If intQuarter > 4 Then intQuarter = 4
        ' VB's And does not short-circuit, so the XML lookup runs even when the gain is negative
        ' or less than 2 time units were used.
        If GlobalBritero.YardageGained >= 0 And GlobalBritero.TimeUsed >= 2 And GlobalBritero.TimeRemaining <= Val(xmlStats.SelectSingleNode("/STATSDATA/GAMEOPTIONS/STOPCLOCKOB/Q[" & intQuarter & "]").InnerText.Trim()) Then
            ' Out of bounds is only possible on gains over 10 yards or when the carrier's zone is
            ' one of 13–18 except 17–18's neighbours, namely 13, 14, 15, 16, 17, 18, 23 or 24.
            If (GlobalBritero.YardageGained > 10) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 17) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 18) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 23) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 24) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 14) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 16) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 13) Or (GlobalBritero.OZone(GlobalBritero.Carrier) = 15) Then
                Select Case lblSpeedSetting.Text
                    Case "HurryUp", "HurryUp."
                        ' Hurry-up favours the offence, which gets out only if it won the play and
                        ' the dice differ.
                        If GlobalBritero.WinningPlayer = GlobalBritero.OffPlayer Then
                            If GlobalBritero.D6a = GlobalBritero.D6b Then
                                'Can't get out of bounds
                                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " He can't get out of bounds."
                            Else
                                ' Each out-of-bounds branch also zeroes the huddle time.
                                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Out of bounds."
                                OutOfBounds = True
                                GlobalBritero.TimeUsedHuddle = 0
                            End If
                        Else
                            'Can't get out of bounds
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " He can't get out of bounds."
                        End If
                    Case "SlowDown"
                        ' Slow-down reverses this: the carrier is forced out only when the defence
                        ' won and the dice match.
                        If GlobalBritero.WinningPlayer <> GlobalBritero.OffPlayer Then
                            If GlobalBritero.D6a = GlobalBritero.D6b Then
                                'Out of Bounds
                                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " He is forced out of bounds."
                                OutOfBounds = True
                                GlobalBritero.TimeUsedHuddle = 0
                            Else
                                'Stays In-Bounds
                                GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " He stays in-bounds."
                            End If
                        Else
                            'Stays in-bounds
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " He stays in-bounds."
                        End If
                    Case Else
                        ' Any other setting ignores the winner; matching dice put him out, and
                        ' otherwise nothing is added to the play-by-play.
                        If GlobalBritero.D6a = GlobalBritero.D6b Then
                            'Out of Bounds
                            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & " Out of bounds."
                            OutOfBounds = True
                            GlobalBritero.TimeUsedHuddle = 0
                        End If
                End Select
            End If
        End If
    End Sub

End Class
