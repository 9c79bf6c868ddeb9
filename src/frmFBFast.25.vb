' Fills a vacated lineup slot for one team during a game: given the leaving player number x, the
' team label xString and the slot index y, SubPlayer picks a replacement and writes the number and
' last name into the shared OffenseNumber/OffenseName or DefenseNumber/DefenseName arrays in
' GlobalBritero. Candidates come first from the team's coach file via FindPlayer, then from the
' depth entries in the stats document xmlStats, then from a search of the team's block of 100
' player numbers that widens position by position. PlayerStatus is the shared availability table:
' only entries marked "N" are chosen, and each chosen player is marked "U" so later calls skip
' them. When nothing is placed, a note asking for a manual substitution is appended to PlayByPlay.
Option Strict Off
Option Explicit On

Partial Public Class frmFBFast
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' x is the leaving player's number in PLAYERDATA and is excluded from every search; xString is
	''' compared with lblHome.Text and OffensiveTeam to find the team and its role; y is the slot
	''' written in the target arrays. The Object parameters are late-bound under Option Strict Off.
	''' </summary>
	Public Sub SubPlayer(ByVal x As Object, ByVal xString As Object, ByVal y As Object)
		' iii, jjj and kkk hold up to three candidate player numbers in priority order; 0 means no
		' candidate.
		Dim iii, jjj, kkk As Integer
		' Wind1 is the chosen replacement's number and stays 0 while none has been found.
		Dim Wind1 As Integer
		Dim xPos As String
		Dim xTeam As Integer
        Dim xdocument As New System.Xml.XmlDocument
        Dim srepeat As Boolean
        ' xsp is set only on the 19th search pass; before that it is Nothing and never equals
        ' "Yes".
        Dim xsp As String
        Dim xsave As Integer
        Dim xString2 As String
        ' iCount counts passes of the widening search; it starts at 0, so the first pass searches
        ' the original position unchanged.
        Dim iCount As Integer
        Dim Err1 As Exception
		
		srepeat = False
        ' POS1 of the leaving player decides both the position searched for and the side (O or D)
        ' kept in xString2. This lookup sits outside the Try, so a missing player node throws to
        ' the caller.
        xPos = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & x & "]/POS1").InnerText.Trim
        Select Case xPos
            ' K and P count as offense here, so the side-based fallbacks refill a kicker or punter
            ' from offensive players.
            Case "OL", "T", "G", "C", "QB", "WR", "RB", "TE", "P", "K"
                xString2 = "O"
            Case Else
                xString2 = "D"
        End Select

        ' With no resolver, Load does not fetch external resources such as DTDs referenced by the
        ' coach file.
        xdocument.XmlResolver = Nothing
        ' The home team is TEAMDATA[2] and owns player numbers 101 to 200; the visitors are
        ' TEAMDATA[1] with 1 to 100, matching the loop bounds below.
        If xString = lblHome.Text Then
            xTeam = 2
            xdocument.Load(GlobalBritero.HCoachFile)
        Else
            xTeam = 1
            xdocument.Load(GlobalBritero.VCoachFile)
        End If

        ' Starting at 0 means a position with no case in the coach-file lookup leaves all three
        ' empty, which forces the stats-document defaults.
        iii = 0
        jjj = 0
        kkk = 0

        ' Each case reads coach-file PLATOON entries, mostly from OFFENSEPLATOONS or
        ' DEFENSEPLATOONS [2] with one from [3], and FindPlayer turns each entry's text plus the
        ' position into a player number. C, QB and TE get only two candidates, LB reads all three
        ' from [2], and OL, P, K and DL have no case at all.
        Try

            Select Case xPos
                Case "T"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 7 & "]").InnerText.Trim, "T")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 11 & "]").InnerText.Trim, "T")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[3]/PLATOON[" & 7 & "]").InnerText.Trim, "T")
                Case "G"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 8 & "]").InnerText.Trim, "G")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 10 & "]").InnerText.Trim, "G")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[3]/PLATOON[" & 8 & "]").InnerText.Trim, "G")
                Case "C"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 9 & "]").InnerText.Trim, "C")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[3]/PLATOON[" & 9 & "]").InnerText.Trim, "C")
                    kkk = 0
                Case "QB"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 1 & "]").InnerText.Trim, "QB")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[3]/PLATOON[" & 1 & "]").InnerText.Trim, "QB")
                    kkk = 0
                Case "RB"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 6 & "]").InnerText.Trim, "RB")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 5 & "]").InnerText.Trim, "RB")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[3]/PLATOON[" & 6 & "]").InnerText.Trim, "RB")
                Case "WR"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 2 & "]").InnerText.Trim, "WR")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 3 & "]").InnerText.Trim, "WR")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[3]/PLATOON[" & 2 & "]").InnerText.Trim, "WR")
                Case "TE"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[2]/PLATOON[" & 4 & "]").InnerText.Trim, "TE")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/OFFENSEPLATOONS[3]/PLATOON[" & 4 & "]").InnerText.Trim, "TE")
                    kkk = 0
                Case "DE"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 1 & "]").InnerText.Trim, "DE")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 4 & "]").InnerText.Trim, "DE")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[3]/PLATOON[" & 1 & "]").InnerText.Trim, "DE")
                Case "DT"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 2 & "]").InnerText.Trim, "DT")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 3 & "]").InnerText.Trim, "DT")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[3]/PLATOON[" & 2 & "]").InnerText.Trim, "DT")
                Case "LB"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 5 & "]").InnerText.Trim, "LB")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 6 & "]").InnerText.Trim, "LB")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 7 & "]").InnerText.Trim, "LB")
                Case "CB", "DB"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 8 & "]").InnerText.Trim, "CB")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 9 & "]").InnerText.Trim, "CB")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[3]/PLATOON[" & 8 & "]").InnerText.Trim, "CB")
                Case "S"
                    iii = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 10 & "]").InnerText.Trim, "S")
                    jjj = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[2]/PLATOON[" & 11 & "]").InnerText.Trim, "S")
                    kkk = FindPlayer(xdocument.SelectSingleNode("/COACHDATA/DEFENSEPLATOONS[3]/PLATOON[" & 10 & "]").InnerText.Trim, "S")
            End Select
        Catch Err1
            iii = 0
            jjj = 0
            kkk = 0
        End Try


        ' The defaults run only when all three coach-file candidates are 0; one nonzero candidate
        ' is enough to skip them. PLATOONS[16] serves offense, [17] defense and [18] the punter
        ' and kicker; Val gives 0 for text that does not start with a number.
        If iii = 0 And jjj = 0 And kkk = 0 Then
            Select Case xPos
                Case "T", "G", "C", "OL" 'These position default to OL
                    iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 1 & "]").InnerText.Trim)
                    jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 2 & "]").InnerText.Trim)
                    kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 3 & "]").InnerText.Trim)
                Case "QB", "RB", "WR", "TE"
                    Select Case xPos
                        ' QB reads the same entry three times, so all three candidates are one
                        ' player.
                        Case "QB"
                            iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 4 & "]").InnerText.Trim)
                            jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 4 & "]").InnerText.Trim)
                            kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 4 & "]").InnerText.Trim)
                        Case "RB"
                            iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 5 & "]").InnerText.Trim)
                            jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 6 & "]").InnerText.Trim)
                            kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 7 & "]").InnerText.Trim)
                        Case "WR"
                            iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 8 & "]").InnerText.Trim)
                            jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 9 & "]").InnerText.Trim)
                            kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 10 & "]").InnerText.Trim)
                        ' TE falls back to its own entry and then to the first two WR entries.
                        Case "TE"
                            iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 11 & "]").InnerText.Trim)
                            jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 8 & "]").InnerText.Trim)
                            kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 16 & "]/PLATOON[" & 9 & "]").InnerText.Trim)
                    End Select
                ' The linemen share entries 1 to 3 of PLATOONS[17]; linebackers use 4 to 6 and the
                ' backs 7 to 9.
                Case "DE", "DT", "DL"
                    iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 1 & "]").InnerText.Trim)
                    jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 2 & "]").InnerText.Trim)
                    kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 3 & "]").InnerText.Trim)
                Case "LB"
                    iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 4 & "]").InnerText.Trim)
                    jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 5 & "]").InnerText.Trim)
                    kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 6 & "]").InnerText.Trim)
                Case "DB", "CB", "S"
                    iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 7 & "]").InnerText.Trim)
                    jjj = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 8 & "]").InnerText.Trim)
                    kkk = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 17 & "]/PLATOON[" & 9 & "]").InnerText.Trim)
                ' P and K fill only iii, leaving jjj and kkk at 0.
                Case "P"
                    iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 18 & "]/PLATOON[" & 8 & "]").InnerText.Trim)
                Case "K"
                    iii = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & xTeam & "]/PLATOONS[" & 18 & "]/PLATOON[" & 9 & "]").InnerText.Trim)

            End Select
        End If

        ' The first of iii, jjj, kkk marked "N" becomes the replacement. VB's And does not
        ' short-circuit, so PlayerStatus is read even for a 0 candidate, and the array must accept
        ' index 0.
        Wind1 = 0
        If GlobalBritero.PlayerStatus(iii) = "N" And iii <> 0 Then
            Wind1 = iii
        End If
        If Wind1 = 0 And GlobalBritero.PlayerStatus(jjj) = "N" And jjj <> 0 Then
            Wind1 = jjj
        End If
        If Wind1 = 0 And GlobalBritero.PlayerStatus(kkk) = "N" And kkk <> 0 Then
            Wind1 = kkk
        End If

        If xTeam = 2 And Wind1 < 100 Then
            Wind1 = Wind1
        End If

        If Wind1 <> 0 Then
            ' Marking "U" here and in every later branch keeps the same player from being handed
            ' out twice.
            GlobalBritero.PlayerStatus(Wind1) = "U"
            ' Which array is filled depends on whether this team is on offense now and on
            ' OFormation 14 swapping the arrays, not on the position that was lost.
            If (GlobalBritero.OffensiveTeam = xString) = (GlobalBritero.OFormation <> 14) Then
                GlobalBritero.OffenseNumber(y) = Wind1
                GlobalBritero.OffenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Wind1 & "]/LAST_NAME").InnerText.Trim
            Else
                GlobalBritero.DefenseNumber(y) = Wind1
                GlobalBritero.DefenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Wind1 & "]/LAST_NAME").InnerText.Trim
            End If
        End If


        If Wind1 = 0 Then

            ' Up to 20 passes over the team's block. Every match exits the sub, so without a match
            ' the loop ends only after pass 20.
            Do
                iCount = iCount + 1

                If iCount <> 1 Then
                    ' Example from T: pass 1 T, 2 G, 3 C, 4 OL, 5 TE (OL moves to TE on pass 5),
                    ' then WR, RB, TE in a cycle. From OL the passes go OL, T, G, C, OL and then
                    ' stay OL, since later OL passes change nothing. Defense moves DE, DT or DL to
                    ' LB, then cycles LB, S, CB, DB.
                    Select Case xPos
                        ' QB, K and P all continue the search at RB.
                        Case "QB", "K", "P"
                            If xPos = "K" Or xPos = "P" Then
                                srepeat = True
                                xString2 = "O"
                            End If
                            xPos = "RB"
                        Case "T"
                            xPos = "G"
                        Case "G"
                            xPos = "C"
                        Case "C"
                            xPos = "OL"
                        Case "OL"
                            If iCount < 5 Then
                                xPos = "T"
                            ElseIf iCount = 5 Then
                                xPos = "TE"
                            End If
                        Case "WR"
                            xPos = "RB"
                        Case "TE"
                            xPos = "WR"
                        Case "RB"
                            xPos = "TE"
                        Case "DL", "DT", "DE"
                            xPos = "LB"
                        Case "LB"
                            xPos = "S"
                        Case "DB"
                            xPos = "LB"
                        Case "CB"
                            xPos = "DB"
                        Case "S"
                            xPos = "CB"
                        Case Else
                            xPos = "LB"
                    End Select
                End If

                ' For xTeam 1 the block is 1 to 100 and for xTeam 2 it is 101 to 200; skipping x
                ' keeps the leaving player from replacing himself.
                For xsave = (xTeam - 1) * 100 + 1 To (xTeam - 1) * 100 + 100
                    If GlobalBritero.PlayerStatus(xsave) = "N" And xsave <> x Then
                        ' On pass 19 the position test loosens to side: xsp becomes "Yes" for any
                        ' available player whose POS1 is on the same side (O or D) as the leaving
                        ' player. xsp keeps its last value afterwards, but pass 20 already accepts
                        ' every available player.
                        If iCount = 19 Then
                            xsp = "No"
                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/POS1").InnerText.Trim
                                Case "OL", "T", "G", "C", "QB", "WR", "RB", "TE", "K", "P"
                                    If xString2 = "O" Then xsp = "Yes"
                                Case Else
                                    If xString2 = "D" Then xsp = "Yes"
                            End Select
                        End If
                        ' A player qualifies by an exact POS1 match with the current xPos, by side
                        ' on pass 19, or unconditionally on pass 20.
                        If xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/POS1").InnerText.Trim = xPos Or xsp = "Yes" Or iCount = 20 Then
                            ' These four branches make the same array choice as above: offense
                            ' arrays when the team is on offense and OFormation is not 14, or not
                            ' on offense and OFormation is 14; defense arrays otherwise.
                            If GlobalBritero.OffensiveTeam = xString Then
                                If GlobalBritero.OFormation <> 14 Then
                                    GlobalBritero.OffenseNumber(y) = xsave
                                    GlobalBritero.OffenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/LAST_NAME").InnerText.Trim
                                    Wind1 = 200
                                    GlobalBritero.PlayerStatus(xsave) = "U"
                                    Exit Sub
                                Else
                                    GlobalBritero.DefenseNumber(y) = xsave
                                    GlobalBritero.DefenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/LAST_NAME").InnerText.Trim
                                    Wind1 = 200
                                    GlobalBritero.PlayerStatus(xsave) = "U"
                                    Exit Sub
                                End If
                            Else
                                If GlobalBritero.OFormation = 14 Then
                                    GlobalBritero.OffenseNumber(y) = xsave
                                    GlobalBritero.OffenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/LAST_NAME").InnerText.Trim
                                    Wind1 = 200
                                    GlobalBritero.PlayerStatus(xsave) = "U"
                                    Exit Sub
                                Else
                                    GlobalBritero.DefenseNumber(y) = xsave
                                    GlobalBritero.DefenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/LAST_NAME").InnerText.Trim
                                    Wind1 = 200
                                    GlobalBritero.PlayerStatus(xsave) = "U"
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                Next xsave
            Loop Until Wind1 <> 0 Or iCount = 20
        End If

        If xTeam = 2 And Wind1 < 100 Then
            Wind1 = Wind1
        End If


        ' This scan is reached only after the loop has run all 20 passes without a match. Unlike
        ' the earlier assignments, it picks the target arrays from OffensiveTeam alone and ignores
        ' OFormation.
        If Wind1 = 0 Then
            If xString2 = "O" Then
                If xString = GlobalBritero.OffensiveTeam Then
                    ' This scan covers only this team's block of 100 numbers and skips player x. It
                    ' takes the first available player with an offensive POS1 and runs only when
                    ' xString2 is "O".
                    For xsave = (xTeam - 1) * 100 + 1 To (xTeam - 1) * 100 + 100
                        If GlobalBritero.PlayerStatus(xsave) = "N" And xsave <> x Then
                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/POS1").InnerText.Trim
                                Case "WR", "T", "G", "C", "QB", "TE", "RB", "K", "P"
                                    GlobalBritero.OffenseNumber(y) = xsave
                                    GlobalBritero.OffenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/LAST_NAME").InnerText.Trim
                                    GlobalBritero.PlayerStatus(xsave) = "U"
                                    Exit Sub
                            End Select
                        End If
                    Next xsave
                ElseIf xString <> GlobalBritero.OffensiveTeam Then
                    ' Same scan of this team's block for a team not on offense, which accepts only
                    ' defensive positions.
                    For xsave = (xTeam - 1) * 100 + 1 To (xTeam - 1) * 100 + 100
                        If GlobalBritero.PlayerStatus(xsave) = "N" And xsave <> x Then
                            Select Case xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/POS1").InnerText.Trim
                                Case "S", "CB", "DB", "DE", "DL", "DT", "LB"
                                    GlobalBritero.DefenseNumber(y) = xsave
                                    GlobalBritero.DefenseName(y) = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & xsave & "]/LAST_NAME").InnerText.Trim
                                    GlobalBritero.PlayerStatus(xsave) = "U"
                                    Exit Sub
                            End Select
                        End If
                    Next xsave
                End If
            End If
        End If

        If xTeam = 2 And Wind1 < 100 Then
            Wind1 = Wind1
        End If

        ' Wind1 still 0 here means no automatic replacement was placed, so slot y keeps its old
        ' contents and PlayByPlay gets a note naming the leaving player and asking for a manual
        ' substitution.
        If Wind1 = 0 Then
            GlobalBritero.PlayByPlay = GlobalBritero.PlayByPlay & "You must replace " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & x & "]/LAST_NAME").InnerText.Trim & " using the substitution module. "
        End If
    End Sub

End Class
