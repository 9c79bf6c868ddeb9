' Shows a football game scoreboard on a form, plus handlers that close the form and start play.
' The start button sets the shared CommandButtonSituation field and then calls CommandButtons.
' ScoreBoard redraws every scoreboard label from two sources: team names, initials and colours in
' the loaded xmlStats document, and game-state fields such as Down, ToGo, YardLine, Quarter,
' TimeRemaining and Weather. It is meant to be called again whenever that state changes. xmlStats
' must already hold two TEAMDATA nodes, because a missing node gives Nothing and reading InnerText
' from it throws.
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' The value is stored first so it is already set when CommandButtons runs.
        CommandButtonSituation = 101
        CommandButtons()

    End Sub


    Public Sub ScoreBoard()

        ' The visitor label uses KOLOR2 as background and KOLOR as text, and the home label swaps
        ' them.
        lblVisitor.BackColor = ColorTranslator.FromHtml(Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/KOLOR2").InnerText.Trim)
        lblVisitor.ForeColor = ColorTranslator.FromHtml(Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/KOLOR").InnerText.Trim)
        lblVisitor.Text = Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/TEAMNAME").InnerText.Trim

        lblHome.BackColor = ColorTranslator.FromHtml(Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/KOLOR").InnerText.Trim)
        lblHome.ForeColor = ColorTranslator.FromHtml(Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/KOLOR2").InnerText.Trim)
        lblHome.Text = Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/TEAMNAME").InnerText.Trim

        lblToGo.Text = ToGo.ToString
        lblDown.Text = Down.ToString
        lblVTimeouts.Text = VTimeouts.ToString
        lblHTimeouts.Text = HTimeouts.ToString

        ' Val turns a blank label into 0, so periods not yet played add nothing. The hidden
        ' overtime labels are still included in the sum.
        lblVTotalScore.Text = (Val(lblVQ1Score.Text) + Val(lblVQ2Score.Text) + Val(lblVQ3Score.Text) + Val(lblVQ4Score.Text) + Val(lblVQ5Score.Text)).ToString

        lblHTotalScore.Text = (Val(lblHQ1Score.Text) + Val(lblHQ2Score.Text) + Val(lblHQ3Score.Text) + Val(lblHQ4Score.Text) + Val(lblHQ5Score.Text)).ToString

        ' The field is labelled from 0 to 100. Below 50 the yard line is named with the home
        ' team's initials, above 50 with the visitor's. For example, 30 gives home 30 and 70 gives
        ' visitor 30, because 50 - |50 - 70| = 30.
        If YardLine < 50 Then
            lblYardLine.Text = Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[2]/TEAMINITIALS").InnerText.Trim & " " & Str(50 - Math.Abs(50 - YardLine))
        ElseIf YardLine > 50 Then
            lblYardLine.Text = Me.xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[1]/TEAMINITIALS").InnerText.Trim & " " & Str(50 - Math.Abs(50 - YardLine))
        Else
            lblYardLine.Text = "Midfield"
        End If

        ' This compares against the home label text set from TEAMNAME above, so that assignment
        ' must come first.
        If OffensiveTeam = lblHome.Text.Trim Then
            lblHPosIndicator.Visible = True
            lblVPosIndicator.Visible = False
        Else
            lblVPosIndicator.Visible = True
            lblHPosIndicator.Visible = False
        End If

        ' All period labels are reset to white and overtime is hidden on every call, so only the
        ' current period ends up highlighted.
        Label1.ForeColor = Color.White
        Label2.ForeColor = Color.White
        Label3.ForeColor = Color.White
        Label4.ForeColor = Color.White
        lblOT.ForeColor = Color.White
        lblOT.Visible = False

        lblVQ5Score.Visible = False
        lblHQ5Score.Visible = False

        ' A blank score for the current period becomes "0" so the display shows it as started.
        Select Case Quarter
            Case 1
                Label1.ForeColor = Color.Yellow

                If lblVQ1Score.Text.Trim = "" Then lblVQ1Score.Text = "0"
                If lblHQ1Score.Text.Trim = "" Then lblHQ1Score.Text = "0"

            Case 2
                Label2.ForeColor = Color.Yellow

                If lblVQ2Score.Text.Trim = "" Then lblVQ2Score.Text = "0"
                If lblHQ2Score.Text.Trim = "" Then lblHQ2Score.Text = "0"

            Case 3
                Label3.ForeColor = Color.Yellow

                If lblVQ3Score.Text.Trim = "" Then lblVQ3Score.Text = "0"
                If lblHQ3Score.Text.Trim = "" Then lblHQ3Score.Text = "0"

            Case 4
                Label4.ForeColor = Color.Yellow
                If lblVQ4Score.Text.Trim = "" Then lblVQ4Score.Text = "0"
                If lblHQ4Score.Text.Trim = "" Then lblHQ4Score.Text = "0"

            Case 5
                lblOT.ForeColor = Color.Yellow
                If lblVQ5Score.Text.Trim = "" Then lblVQ5Score.Text = "0"
                If lblHQ5Score.Text.Trim = "" Then lblHQ5Score.Text = "0"
                lblOT.Visible = True
                lblVQ5Score.Visible = True ' This change was made to show 5 quarters of score
                lblHQ5Score.Visible = True

        End Select

        Dim Seconds As Int16
        ' TimeRemaining is in seconds. For 125, Seconds is 5 and is padded to "05", and Int(125 /
        ' 60) = 2, so the clock reads " 2:05", where Str adds the leading space.
        Seconds = TimeRemaining Mod 60
        Dim SecondsStr As String
        Select Case Seconds
            Case Is >= 10
                SecondsStr = LTrim(Str(Seconds))
            Case Else
                SecondsStr = "0" & LTrim(Str(Seconds))
        End Select


        lblTime.Text = Str(Int(TimeRemaining / 60)) & ":" & SecondsStr

        ' In period 2 the clock turns yellow at two minutes or less. In period 4 or overtime it
        ' turns red instead.
        If Quarter = 2 And TimeRemaining <= 120 Then
            lblTime.ForeColor = Color.Yellow
        ElseIf Quarter >= 4 And TimeRemaining <= 120 Then
            lblTime.ForeColor = Color.Red
        Else
            lblTime.ForeColor = Color.White
        End If

        If Weather(4) = 0 Then
            lblWeather.Text = "Grass " & vbCrLf
        Else
            lblWeather.Text = "Turf " & vbCrLf
        End If
        Select Case Weather(0)
            Case 0
                lblWeather.Text &= "Mild " & vbCrLf
            Case 1
                lblWeather.Text &= "Warm " & vbCrLf
            Case 2
                lblWeather.Text &= "Hot " & vbCrLf
        End Select

        Select Case Weather(1)
            Case 1
                lblWeather.Text &= "Cold " & vbCrLf
        End Select


        Select Case Weather(2)
            Case 0
                lblWeather.Text &= "Clear " & vbCrLf
            Case 1
                ' When Weather(1) is 1, "Cold" is added and precipitation shows as snow rather
                ' than rain. Values not matched by any Case add no text.
                If Weather(1) = 1 Then
                    lblWeather.Text &= "Snow " & vbCrLf
                Else
                    lblWeather.Text &= "Rain " & vbCrLf
                End If
        End Select

        Select Case Weather(3)
            Case 0
                lblWeather.Text &= "Calm " & vbCrLf
            Case 1
                lblWeather.Text &= "Windy(" & WindFactor.ToString.Trim & ")" & " " & vbCrLf
        End Select

    End Sub

End Class
