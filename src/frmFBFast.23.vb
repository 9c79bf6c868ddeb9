' Copies the form's current game state into the in-memory stats XML document, and resolves which
' result table a winning player's outcome is read from. SaveGameSettings overwrites the text of
' nodes that already exist under /STATSDATA/SETTINGSDATA with values from GlobalBritero, form
' members and score labels; it creates no nodes and does not write the document to disk. Columchk
' reads the winning player's PLAYERDATA entry from the same xmlStats document and chooses a column
' string: the player's own column, its alternate, or a fixed table. It passes that string with
' GlobalBritero.D6 to TheStuff.FindResultNumber. Columchk may replace WinningPlayer and
' WinningColumn, and SaveGameSettings stores WinningColumn the next time it runs.
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every XPath below must already match a node. If a path is missing, SelectSingleNode returns
    ''' Nothing and the next InnerText assignment throws, so the nodes written before it stay
    ''' changed and the rest keep their old text.
    ''' </summary>
    Public Sub SaveGameSettings()
        Dim i As Integer

        Dim xmlStatsSav As New System.Xml.XmlDocument
        Dim oNode2 As System.Xml.XmlElement

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/RECEIVEDFIRSTKO")
        ' Non-string values become text through implicit conversion when they are assigned to
        ' InnerText, so each node holds the value's default string form.
        oNode2.InnerText = GlobalBritero.ReceivedFirstKO

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DEFERRED")
        oNode2.InnerText = GlobalBritero.Deferred

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HOMETEAMWIND")
        oNode2.InnerText = HomeTeamWind

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DOWN")
        oNode2.InnerText = GlobalBritero.Down

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OLDDOWN")
        oNode2.InnerText = GlobalBritero.OldDown

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/TOGO")
        oNode2.InnerText = GlobalBritero.ToGo

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OLDTOGO")
        oNode2.InnerText = GlobalBritero.OldToGo

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/TOUCHDOWN")
        oNode2.InnerText = GlobalBritero.Touchdown

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/YARDLINE")
        oNode2.InnerText = GlobalBritero.YardLine

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/YARDAGEGAINED")
        oNode2.InnerText = GlobalBritero.YardageGained

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OLDYARDLINE")
        oNode2.InnerText = GlobalBritero.OldYardLine

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/TIMEREMAINING")
        oNode2.InnerText = GlobalBritero.TimeRemaining

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PREVIOUSTIMEREMAINING")
        ' PreviousTimeRemaining, like HomeTeamWind, WindFactor and PenaltyNumber, comes from the
        ' form itself rather than from GlobalBritero.
        oNode2.InnerText = PreviousTimeRemaining

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/TIMEUSED")
        oNode2.InnerText = GlobalBritero.TimeUsed

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/TIMEUSEDHUDDLE")
        oNode2.InnerText = GlobalBritero.TimeUsedHuddle

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/QUARTER")
        oNode2.InnerText = GlobalBritero.Quarter

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYERCURRENTRECORD")
        oNode2.InnerText = PlayerBritero2006.PlayerCurrentRecord

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VQ1SCORE")
        ' Quarter scores are saved as the text the labels show, five per team, so a blank label is
        ' stored as blank text rather than zero.
        oNode2.InnerText = lblVQ1Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VQ2SCORE")
        oNode2.InnerText = lblVQ2Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VQ3SCORE")
        oNode2.InnerText = lblVQ3Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VQ4SCORE")
        oNode2.InnerText = lblVQ4Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VQ5SCORE")
        oNode2.InnerText = lblVQ5Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VTIMEOUTS")
        oNode2.InnerText = GlobalBritero.VTimeouts

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HQ1SCORE")
        oNode2.InnerText = lblHQ1Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HQ2SCORE")
        oNode2.InnerText = lblHQ2Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HQ3SCORE")
        oNode2.InnerText = lblHQ3Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HQ4SCORE")
        oNode2.InnerText = lblHQ4Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HQ5SCORE")
        oNode2.InnerText = lblHQ5Score.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HTIMEOUTS")
        oNode2.InnerText = GlobalBritero.HTimeouts

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PENLTYON")
        oNode2.InnerText = GlobalBritero.PenltyOn

        ' The node name PENLTYYARDS does not match the property name PenaltyYards. The XPath must
        ' keep the document's own spelling, as must PENLTYON and PENALTYSTRING, which holds
        ' PenltyS.
        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PENLTYYARDS")
        oNode2.InnerText = GlobalBritero.PenaltyYards

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PENALTYSTRING")
        oNode2.InnerText = GlobalBritero.PenltyS

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/YARDSWOPENALTY")
        oNode2.InnerText = GlobalBritero.YardageGainedWithoutPenalty

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OLDYARDAGEGAINED")
        oNode2.InnerText = GlobalBritero.OldYardageGained

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DOWNINFLUENCE")
        oNode2.InnerText = GlobalBritero.DownInfluence

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/WINDFACTOR")
        oNode2.InnerText = WindFactor

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYERSTATUS")
        ' The 200 status entries, indexes 1 through 200, are joined with no separator. Reading
        ' them back therefore depends on each entry having a known width, and the loop never reads
        ' index 0.
        Dim NodeData6 As String = ""
        For i = 1 To 200
            NodeData6 = NodeData6 & GlobalBritero.PlayerStatus(i)
        Next
        oNode2.InnerText = NodeData6

        ' The arrays are 0-based but XPath positions are 1-based, hence i + 1. OffenseNumber(0)
        ' goes to the first OFFENSENUMBER node and OffenseNumber(10) to the eleventh, so the
        ' document needs at least eleven of each element.
        For i = 0 To 10
            oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OFFENSEDATA/OFFENSENUMBER[" & (i + 1) & "]")
            oNode2.InnerText = GlobalBritero.OffenseNumber(i)

            oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OFFENSEDATA/OZONE[" & (i + 1) & "]")
            oNode2.InnerText = GlobalBritero.OZone(i)

            oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OFFENSEDATA/OFFENSENAME[" & (i + 1) & "]")
            oNode2.InnerText = GlobalBritero.OffenseName(i)
        Next

        ' Defense slots follow the same 0-to-1-based mapping as offense, but each slot stores four
        ' fields instead of three.
        For i = 0 To 10
            oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DEFENSEDATA/DEFENSENUMBER[" & (i + 1) & "]")
            oNode2.InnerText = GlobalBritero.DefenseNumber(i)

            oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DEFENSEDATA/DZONE[" & (i + 1) & "]")
            oNode2.InnerText = GlobalBritero.DZone(i)

            oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DEFENSEDATA/DEFENSENAME[" & (i + 1) & "]")
            oNode2.InnerText = GlobalBritero.DefenseName(i)

            oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DEFENSEDATA/DEFENSESPECIAL[" & (i + 1) & "]")
            oNode2.InnerText = GlobalBritero.DSpecial(i)
        Next

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OFORMATION")
        oNode2.InnerText = GlobalBritero.OFormation

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OPACKAGE")
        oNode2.InnerText = GlobalBritero.OPackage

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DPACKAGE")
        oNode2.InnerText = GlobalBritero.DPackage

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DFORMATION")
        oNode2.InnerText = GlobalBritero.DFormation

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DEFENSEREADY")
        oNode2.InnerText = GlobalBritero.DefenseReady

        ' Per-player in-game flags and carry counts, 400 nodes in all, are written only when
        ' CommandButtonSituation is 999. Otherwise those nodes keep whatever text they held
        ' before.
        If GlobalBritero.CommandButtonSituation = 999 Then
            For i = 1 To 100
                ' These arrays are read from index 1, which matches the XPath position directly:
                ' VInTheGame(1) goes to VINTHEGAME[1].
                oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VISITSETTINGS/VINTHEGAME[" & i & "]")
                oNode2.InnerText = GlobalBritero.VInTheGame(i)

                oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VISITSETTINGS/VISITCARRIES[" & i & "]")
                oNode2.InnerText = GlobalBritero.VisitCarries(i)
            Next

            For i = 1 To 100
                oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HOMESETTINGS/HINTHEGAME[" & i & "]")
                oNode2.InnerText = GlobalBritero.HInTheGame(i)

                oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HOMESETTINGS/HOMECARRIES[" & i & "]")
                oNode2.InnerText = GlobalBritero.HomeCarries(i)
            Next
        End If

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OFFENSIVETEAM")
        oNode2.InnerText = GlobalBritero.OffensiveTeam

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/CBS")
        ' CBS stores the same CommandButtonSituation value that decided above whether the
        ' per-player settings were written.
        oNode2.InnerText = GlobalBritero.CommandButtonSituation

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYCURRENTRECORD")
        oNode2.InnerText = PlayBritero.PlayCurrentRecord

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYBYPLAY")
        oNode2.InnerText = GlobalBritero.PlayByPlay

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PLAYTYPE")
        oNode2.InnerText = GlobalBritero.PlayType

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/CHAT")
        ' The chat, host and remote fields are blanked on every save instead of being carried
        ' over.
        oNode2.InnerText = "" 'System specific

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/VDEFCOVER")
        oNode2.InnerText = GlobalBritero.VDefCover

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HDEFCOVER")
        oNode2.InnerText = GlobalBritero.HDefCover

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/HOSTIS")
        oNode2.InnerText = "" 'System specific

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/REMOTEIS")
        oNode2.InnerText = "" 'System specific

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OFFENSESPEEDSETTING")
        oNode2.InnerText = lblSpeedSetting.Text

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/OFFPLAYER")
        oNode2.InnerText = GlobalBritero.OffPlayer

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/DEFPLAYER")
        oNode2.InnerText = GlobalBritero.DefPlayer

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/CARRIER")
        oNode2.InnerText = GlobalBritero.Carrier

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/THEGUYWHOWONMATCH")
        ' The match winner is blanked here because the existing comment places it in play
        ' start-up.
        oNode2.InnerText = "" 'Held in play start up

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/RESULTNUMBER")
        oNode2.InnerText = GlobalBritero.ResultNumber

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PENALTYNUMBER")
        oNode2.InnerText = PenaltyNumber

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/RUNRESULT")
        ' RUNRESULT and PASSRESULT hold RushYards and PassYards; the node names differ from the
        ' properties.
        oNode2.InnerText = GlobalBritero.RushYards

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PASSRESULT")
        oNode2.InnerText = GlobalBritero.PassYards

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/PTRETURNRESULT")
        oNode2.InnerText = GlobalBritero.PTReturnResult

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/KORETURNRESULT")
        oNode2.InnerText = GlobalBritero.KOReturnResult

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/MATCHUPTRACKER")
        ' The text is successes over attempts, taken from elements 1 and 0, then a percentage.
        ' With MatchupTracker(1) = 3 and MatchupTracker(0) = 4 it is "3/4  75.00%", with two
        ' spaces before the percent. The decimal separator follows the current culture.
        oNode2.InnerText = MatchupTracker(1).ToString & "/" & MatchupTracker(0).ToString & "  " & Format((MatchupTracker(1) / MatchupTracker(0)), "Percent")

        oNode2 = xmlStats.SelectSingleNode("/STATSDATA/SETTINGSDATA/WINNINGCOLUMN")
        oNode2.InnerText = GlobalBritero.WinningColumn
        ' This runs after every node is written, so OldPlayByPlay equals the PLAYBYPLAY text just
        ' stored.
        GlobalBritero.OldPlayByPlay = GlobalBritero.PlayByPlay
    End Sub

    ''' <summary>
    ''' Sets GlobalBritero.ResultNumber. For an X column on a non-defensive play it also changes
    ''' WinningPlayer and WinningColumn.
    ''' </summary>
    Sub Columchk()
        'THE CHECK CALL...make sure column exists to the winning player... in other words by chance
        'to get a winning Q column when player really doesn't have one and if so we just
        'switch them to a column to which they are a winner on...
        Dim SecondColumn As String
        Dim tempstring As String
        Dim unavailable As Boolean
        Dim errormessage As Exception
        ' unavailable is set before the label, so the X branch's jump back does not clear it. Only
        ' the P and K play-type checks and the Catch set it back to False.
        unavailable = False
' The X branch jumps back here after replacing WinningPlayer and WinningColumn, so the
' availability check runs again for the new player.
Column_Cross_Check:
        Try

            Dim StatsData As String

            ' WinningPlayer is used as a 1-based position among PLAYER nodes. If that PLAYER or
            ' its SECONDARYPOSITION node is missing, InnerText on Nothing throws and the Catch
            ' below handles it.
            StatsData = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/" & "SECONDARYPOSITION").InnerText.Trim
            ' NONE, none, blank, or any value not listed below leaves unavailable as it is.
            If StatsData = "NONE" Then
            ElseIf StatsData = "none" Then
            ElseIf StatsData = "" Then
            ElseIf StatsData = "OL" Then
                ' An OL secondary position counts as unavailable when the player sits in offense
                ' slots 6 to 10. Or evaluates all five comparisons.
                If GlobalBritero.OffenseNumber(6) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(7) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(8) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(9) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(10) = GlobalBritero.WinningPlayer Then
                    unavailable = True
                End If
            ElseIf StatsData = "QB" Then
                ' A QB secondary position is unavailable only when the player is in offense slot
                ' 0.
                If GlobalBritero.OffenseNumber(0) = GlobalBritero.WinningPlayer Then
                    unavailable = True
                End If
            ElseIf StatsData = "WR" OrElse StatsData = "TE" OrElse StatsData = "RB" Then
                ' WR, TE and RB secondary positions share slots 1 to 5.
                If GlobalBritero.OffenseNumber(1) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(2) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(3) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(4) = GlobalBritero.WinningPlayer Or GlobalBritero.OffenseNumber(5) = GlobalBritero.WinningPlayer Then
                    unavailable = True
                End If
            ElseIf StatsData = "P" Then
                If GlobalBritero.OffenseNumber(10) = GlobalBritero.WinningPlayer Then
                    unavailable = True 'remember to check kickoff only for this

                End If
                ' The slot-10 flag survives only for play types U and K. For example, PlayType "R"
                ' clears it even when this player is in slot 10.
                If GlobalBritero.PlayType <> "U" And GlobalBritero.PlayType <> "K" Then   'reset for Pnts on kickoffs or FG
                    unavailable = False
                End If
            ElseIf StatsData = "K" Then

                If GlobalBritero.OffenseNumber(10) = GlobalBritero.WinningPlayer Then
                    unavailable = True 'remember to check kickoff only for this

                End If
                ' For a K secondary position the flag is kept only for play types F and K and is
                ' cleared for every other play type.
                If GlobalBritero.PlayType <> "F" And GlobalBritero.PlayType <> "K" Then   'reset for Pnts on kickoffs or FG
                    unavailable = False
                End If
            End If
        Catch errormessage
            ' Any failure while reading or comparing positions falls back to False, so the
            ' player's primary column is used.
            unavailable = False
        End Try

        ' Trim lets padded values such as "A " still match the letters below.
        SecondColumn = GlobalBritero.WinningColumn.Trim


        If SecondColumn = "A" Then
            ' The primary column is always read first, so COLUMNA must exist even when COLUMNA2
            ' replaces it. A missing node here throws outside the Try. Columns B through E follow
            ' the same pattern.
            tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNA").InnerText.Trim

            If unavailable Then
                tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNA2").InnerText.Trim
            End If
        ElseIf SecondColumn = "B" Then
            tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNB").InnerText.Trim

            If unavailable Then
                tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNB2").InnerText.Trim
            End If
        ElseIf SecondColumn = "C" Then
            tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNC").InnerText.Trim

            If unavailable Then
                tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNC2").InnerText.Trim
            End If
        ElseIf SecondColumn = "D" Then
            tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMND").InnerText.Trim

            If unavailable Then
                tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMND2").InnerText.Trim
            End If
        ElseIf SecondColumn = "E" Then
            tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNE").InnerText.Trim

            If unavailable Then
                tempstring = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.WinningPlayer & "]/COLUMNE2").InnerText.Trim
            End If
        ElseIf SecondColumn = "X" Then
            ' Play types R and D get a fixed tilde-separated table and keep the original
            ' WinningPlayer.
            If GlobalBritero.PlayType = "R" Or GlobalBritero.PlayType = "D" Then 'OR ANY OTHER DEFENSIVE RESULT

                tempstring = "00~00~02~03~04~05~06~07~08~09~10~11~12~"
            Else
                ' For other play types the result moves to the player in offense slot 0. The
                ' column becomes C, D or E for PlayType S, M or L, and C for anything else; for
                ' example, PlayType "M" yields WinningColumn "D".
                GlobalBritero.WinningPlayer = GlobalBritero.OffenseNumber(0)
                'GOT TO HAVE A LONG DISTANCE BOMBOUT...FOR BOTH TEAMS...
                Select Case GlobalBritero.PlayType
                    Case "S"
                        GlobalBritero.WinningColumn = "C"
                    Case "M"
                        GlobalBritero.WinningColumn = "D"
                    Case "L"
                        GlobalBritero.WinningColumn = "E"
                    Case Else
                        GlobalBritero.WinningColumn = "C"
                End Select
                ' The jump reruns the availability check for the new player and then the column
                ' lookup. The new column is never X, so this jump happens at most once per call.
                GoTo Column_Cross_Check
            End If

        ElseIf SecondColumn = "PR" Then

        ElseIf SecondColumn = "PC" Then
        ElseIf SecondColumn = "KR" Then
        ElseIf SecondColumn = "KC" Then

        ElseIf SecondColumn = "Q" Then
            ' The Q column ignores the player's stored columns and uses a fixed table chosen by
            ' PlayType S, M or L.
            Select Case GlobalBritero.PlayType
                Case "S"
                    tempstring = "00~00~11~11~10~46~46~46~46~46~46~46~46~"
                Case "M"
                    tempstring = "00~00~21~10~46~46~46~46~46~46~46~46~46~"
                Case "L"
                    tempstring = "00~00~31~46~46~46~46~46~46~46~46~46~46~"
            End Select
        End If
        ' The chosen table text, the possibly replaced WinningPlayer and GlobalBritero.D6 are
        ' passed to TheStuff.FindResultNumber, and its return value becomes ResultNumber.
        GlobalBritero.ResultNumber = TheStuff.FindResultNumber(GlobalBritero.WinningPlayer, tempstring, GlobalBritero.D6)
    End Sub

End Class
