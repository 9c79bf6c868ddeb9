' Shows one team's roster in a list and lets the user place players into the eleven slots of a
' chosen platoon, checking first that the player's positions fit the slot. It works in two modes,
' picked by TypeOfGame. When it is "INTERNETJOIN" the data comes from shared arrays such as
' PlayerNumbers, Platoons and NameAndRatings. Otherwise it comes from the stats XML file, and each
' change is written straight back to that file. Slot position labels always come from
' Platoons.xml. A forward button click runs CheckPlayer, then AddPlayer, then redraws the platoon,
' with RowRecord turning list rows back into player records.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Xml
Public Class frmPlatoonsGame
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stats document, loaded only outside INTERNETJOIN mode. It is read by the roster, platoon and
    ''' eligibility code, and AddPlayer saves it after every substitution.
    ''' </summary>
    Dim xmlStats As New XmlDocument
    ''' <summary>
    ''' Position labels for each platoon slot, loaded from Platoons.xml in both modes. It is keyed
    ''' only by platoon number, so both teams see the same labels.
    ''' </summary>
    Dim xmlPlatoon As New XmlDocument

    ''' <summary>
    ''' Fills the roster list from xmlStats for the team in TeamBritero.TeamCurrentRecord. The
    ''' parameter is not read. The list is not cleared here, so callers must clear it before calling
    ''' again.
    ''' </summary>
    Public Sub ShowTeam(ByVal x As Short)
        Dim str As String
        ' These three reads are outside any Try, so a missing TEAMNAME, KOLOR or KOLOR2 node
        ' throws out of the method. The colours are parsed as HTML colour text.
        lblCurrentTeam.Text = xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/TEAMNAME").InnerText.Trim
        lblCurrentTeam.BackColor = ColorTranslator.FromHtml(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/KOLOR").InnerText.Trim)
        lblCurrentTeam.ForeColor = ColorTranslator.FromHtml(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/KOLOR2").InnerText.Trim)
        ' The helmet path is GlobalBritero.FilePath joined to the HELMET text. A missing node or
        ' an unreadable image leaves the picture empty instead of failing.
        Try
            picHelmet.Image = System.Drawing.Image.FromFile(GlobalBritero.FilePath & xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/HELMET").InnerText.Trim)
        Catch
            picHelmet.Image = Nothing
        End Try
        ' Players sit in blocks of 100 records per team: team 1 uses records 1 to 100 and team 2
        ' uses 101 to 200.
        For i As Integer = ((TeamBritero.TeamCurrentRecord - 1) * 100) + 1 To ((TeamBritero.TeamCurrentRecord - 1) * 100) + 100
            Try
                ' Only records with a non-blank NUMBR become rows. RowRecord applies the same test
                ' so that list rows map back to the right records.
                If xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/NUMBR").InnerText.Trim <> "" Then
                    str = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/FIRST_NAME").InnerText.Trim & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/LAST_NAME").InnerText.Trim
                    ' The name is cut to 14 characters and then padded to 15, so the first field
                    ' starts after a separator space. For example, "Al Smith" (8) gets 7 spaces.
                    If Len(str) > 1 Then str = VB.Mid(str, 1, 14)
                    ' Each later field has a 3-character column: the text is padded to the
                    ' column's end, then a space and the value are added. A value of one or two
                    ' characters keeps the next pad at zero or more. A longer value gives Space a
                    ' negative count, which throws, lands in the Catch, and leaves the row out of
                    ' the list.
                    str = str & VB.Space(15 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/POS1").InnerText.Trim
                    str = str & VB.Space(18 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/POS2").InnerText.Trim
                    str = str & VB.Space(21 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/RatX").InnerText.Trim
                    str = str & VB.Space(24 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/RatA").InnerText.Trim
                    str = str & VB.Space(27 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/RatB").InnerText.Trim
                    str = str & VB.Space(30 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/RatC").InnerText.Trim
                    str = str & VB.Space(33 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/RatD").InnerText.Trim
                    str = str & VB.Space(36 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/RatE").InnerText.Trim
                    str = str & VB.Space(39 - Len(str)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/INJURY").InnerText.Trim
                    List1.Items.Add(str)
                End If
            Catch
                ' The message names the failing record number, and the loop carries on with the
                ' next record.
                MsgBox("Display error in frmPlatoonsGames " & i.ToString)
            End Try

        Next
    End Sub
    ''' <summary>
    ''' Same roster list for INTERNETJOIN mode, built from the shared arrays instead of XML. Rows of
    ''' players in the currently selected platoon are prefixed with "&gt;", and all other rows with
    ''' a space so the columns stay aligned.
    ''' </summary>
    Public Sub ShowTeamI(ByVal x As Short)
        Dim str As String
        Dim ch As Short
        ' Record 1 is shown with the visiting team's name and any other record with the home
        ' team's name.
        If TeamBritero.TeamCurrentRecord = 1 Then
            lblCurrentTeam.Text = GlobalBritero.VisitTeamName
        Else
            lblCurrentTeam.Text = GlobalBritero.HomeTeamName
        End If

        For i As Integer = ((TeamBritero.TeamCurrentRecord - 1) * 100) + 1 To ((TeamBritero.TeamCurrentRecord - 1) * 100) + 100
            Try
                ' A zero in PlayerNumbers marks an empty record and produces no row, which matches
                ' RowRecord's INTERNETJOIN test.
                If PlayerNumbers(i) <> 0 Then
                    str = " "
                    ' Combo index 0 means no platoon is chosen, so no row is marked.
                    If cboPlatoons.SelectedIndex > 0 Then
                        For ch = 1 To 11
                            ' Platoons holds the record number (the same i used here) for each
                            ' team, platoon and slot 1 to 11. A match means this player fills a
                            ' slot.
                            If i = Platoons(TeamBritero.TeamCurrentRecord, cboPlatoons.SelectedIndex, ch) Then
                                str = ">"
                                Exit For
                            End If
                        Next
                    End If
                    List1.Items.Add(str & NameAndRatings(PlayerNumbers(i)))
                End If
            Catch
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Shows platoon x for the current team in XML mode. Label pairs lblPlatoonN and lblPosN show
    ''' slot N+1. All labels are blanked first so empty slots and earlier platoons leave nothing
    ''' behind.
    ''' </summary>
    Public Sub ShowPlatoon(ByVal x As Integer)
        '       Prints the seletced  platoon
        lblPlatoon0.Text = ""
        lblPlatoon1.Text = ""
        lblPlatoon2.Text = ""
        lblPlatoon3.Text = ""
        lblPlatoon4.Text = ""
        lblPlatoon5.Text = ""
        lblPlatoon6.Text = ""
        lblPlatoon7.Text = ""
        lblPlatoon8.Text = ""
        lblPlatoon9.Text = ""
        lblPlatoon10.Text = ""

        lblPos0.Text = ""
        lblPos1.Text = ""
        lblPos2.Text = ""
        lblPos3.Text = ""
        lblPos4.Text = ""
        lblPos5.Text = ""
        lblPos6.Text = ""
        lblPos7.Text = ""
        lblPos8.Text = ""
        lblPos9.Text = ""
        lblPos10.Text = ""

        ' One Try covers all eleven slots, so the first failing read leaves that slot and every
        ' later slot blank.
        Try
            ' Val gives 0 for blank or non-numeric text, so an empty slot is skipped. A missing
            ' node, such as PLATOONS[0] when x is 0, throws and is caught.
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[1]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon0, x, 1)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[2]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon1, x, 2)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[3]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon2, x, 3)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[4]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon3, x, 4)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[5]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon4, x, 5)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[6]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon5, x, 6)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[7]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon6, x, 7)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[8]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon7, x, 8)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[9]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon8, x, 9)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[10]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon9, x, 10)

            End If
            If Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[11]").InnerText.Trim) <> 0 Then
                FillLabel(lblPlatoon10, x, 11)

            End If
        Catch
        End Try
        Try

            ' Slot captions come from Platoons.xml by platoon number. XPath positions start at 1,
            ' so x = 0 matches nothing and all captions stay blank.
            lblPos0.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[1]").InnerText.Trim
            lblPos1.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[2]").InnerText.Trim
            lblPos2.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[3]").InnerText.Trim
            lblPos3.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[4]").InnerText.Trim
            lblPos4.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[5]").InnerText.Trim
            lblPos5.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[6]").InnerText.Trim
            lblPos6.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[7]").InnerText.Trim
            lblPos7.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[8]").InnerText.Trim
            lblPos8.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[9]").InnerText.Trim
            lblPos9.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[10]").InnerText.Trim
            lblPos10.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[11]").InnerText.Trim
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' INTERNETJOIN version of ShowPlatoon: slot occupancy comes from the Platoons array instead of
    ''' XML. It then rebuilds the roster list so the "&gt;" markers follow the newly shown platoon.
    ''' </summary>
    Public Sub ShowPlatoonI(ByVal x As Integer)
        '       Prints the seletced  platoon
        lblPlatoon0.Text = ""
        lblPlatoon1.Text = ""
        lblPlatoon2.Text = ""
        lblPlatoon3.Text = ""
        lblPlatoon4.Text = ""
        lblPlatoon5.Text = ""
        lblPlatoon6.Text = ""
        lblPlatoon7.Text = ""
        lblPlatoon8.Text = ""
        lblPlatoon9.Text = ""
        lblPlatoon10.Text = ""

        lblPos0.Text = ""
        lblPos1.Text = ""
        lblPos2.Text = ""
        lblPos3.Text = ""
        lblPos4.Text = ""
        lblPos5.Text = ""
        lblPos6.Text = ""
        lblPos7.Text = ""
        lblPos8.Text = ""
        lblPos9.Text = ""
        lblPos10.Text = ""

        ' An index outside the Platoons array throws here and skips the remaining slots, just as a
        ' bad XML read does in ShowPlatoon.
        Try
            If Platoons(TeamBritero.TeamCurrentRecord, x, 1) <> 0 Then
                FillLabel(lblPlatoon0, x, 1)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 2) <> 0 Then
                FillLabel(lblPlatoon1, x, 2)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 3) <> 0 Then
                FillLabel(lblPlatoon2, x, 3)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 4) <> 0 Then
                FillLabel(lblPlatoon3, x, 4)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 5) <> 0 Then
                FillLabel(lblPlatoon4, x, 5)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 6) <> 0 Then
                FillLabel(lblPlatoon5, x, 6)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 7) <> 0 Then
                FillLabel(lblPlatoon6, x, 7)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 8) <> 0 Then
                FillLabel(lblPlatoon7, x, 8)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 9) <> 0 Then
                FillLabel(lblPlatoon8, x, 9)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 10) <> 0 Then
                FillLabel(lblPlatoon9, x, 10)

            End If
            If Platoons(TeamBritero.TeamCurrentRecord, x, 11) <> 0 Then
                FillLabel(lblPlatoon10, x, 11)

            End If
        Catch
        End Try
        Try

            lblPos0.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[1]").InnerText.Trim
            lblPos1.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[2]").InnerText.Trim
            lblPos2.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[3]").InnerText.Trim
            lblPos3.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[4]").InnerText.Trim
            lblPos4.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[5]").InnerText.Trim
            lblPos5.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[6]").InnerText.Trim
            lblPos6.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[7]").InnerText.Trim
            lblPos7.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[8]").InnerText.Trim
            lblPos8.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[9]").InnerText.Trim
            lblPos9.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[10]").InnerText.Trim
            lblPos10.Text = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & x & "]/PLATOONLABEL[11]").InnerText.Trim
        Catch
        End Try
        ' ShowTeamI only adds rows, so the list must be emptied first or the roster would appear
        ' twice.
        List1.Items.Clear()
        ShowTeamI(TeamBritero.TeamCurrentRecord)
    End Sub
    ''' <summary>
    ''' Sets up help, loads the data for the current mode and fills the roster once. The platoon
    ''' labels stay blank until a platoon is picked in the combo.
    ''' </summary>
    Private Sub frmPlatoonsGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = Application.StartupPath & "\help_org.chm"
        ' With no resolver, loading does not fetch external resources such as DTDs or entities
        ' that a document refers to.
        xmlStats.XmlResolver = Nothing
        xmlPlatoon.XmlResolver = Nothing
        ' In INTERNETJOIN mode xmlStats stays an empty document. Every XML-reading path below is
        ' therefore gated on TypeOfGame.
        If TypeOfGame = "INTERNETJOIN" Then
        Else
            xmlStats.Load(StatsBritero.StatsFile)
        End If
        ' Platoons.xml is needed in both modes, by the platoon display and by the eligibility
        ' check. A failure to load it is not caught here.
        xmlPlatoon.Load(Application.StartupPath & "\Platoons.xml")
        If TypeOfGame = "INTERNETJOIN" Then
            ShowTeamI(TeamBritero.TeamCurrentRecord)
        Else
            ShowTeam(TeamBritero.TeamCurrentRecord)
        End If

    End Sub

    ''' <summary>
    ''' Closing saves nothing. In XML mode each substitution has already been saved by AddPlayer.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The combo's index is used directly as the platoon number, with index 0 standing for no
    ''' platoon.
    ''' </summary>
    Private Sub cboPlatoons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlatoons.SelectedIndexChanged
        If TypeOfGame = "INTERNETJOIN" Then
            ShowPlatoonI(cboPlatoons.SelectedIndex)
        Else
            ShowPlatoon(cboPlatoons.SelectedIndex)
        End If
        ' The heading copies the combo's visible text.
        lblPlatoon.Text = cboPlatoons.Text
    End Sub
    ''' <summary>
    ''' Writes the player in slot z of platoon x into lbl. In INTERNETJOIN mode the text comes from
    ''' NameAndRatings. Otherwise it is built from XML with the same column layout as ShowTeam.
    ''' </summary>
    Public Sub FillLabel(ByVal lbl As Label, ByVal x As Short, ByVal z As Short)
        Dim p As Short
        Dim str As String = ""
        p = GlobalBritero.PlayerNumbers(Platoons(TeamBritero.TeamCurrentRecord, x, z))
        ' In this mode the slot's record number is translated through PlayerNumbers. A zero result
        ' leaves the label as ShowPlatoonI blanked it.
        If TypeOfGame = "INTERNETJOIN" Then
            If GlobalBritero.PlayerNumbers(Platoons(TeamBritero.TeamCurrentRecord, x, z)) <> 0 Then
                lbl.Text = NameAndRatings(GlobalBritero.PlayerNumbers(Platoons(TeamBritero.TeamCurrentRecord, x, z)))
            End If
        Else
            ' The inner lookup reads the record number stored in the slot, and the outer lookup
            ' fetches that player's fields. Any missing node throws to the caller's Try.
            lbl.Text = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/FIRST_NAME").InnerText.Trim & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/LAST_NAME").InnerText.Trim

            ' Names are shortened step by step until they fit 15 characters: full name, then
            ' initial plus "." plus last name, then last name only, then just its first letter.
            ' For example, "Christopher Johnson" (19) becomes "C.Johnson".
            If Len(lbl.Text) > 15 Then
                lbl.Text = VB.Mid(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/FIRST_NAME").InnerText.Trim, 1, 1) & "." & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/LAST_NAME").InnerText.Trim
            End If
            If Len(lbl.Text) > 15 Then
                lbl.Text = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/LAST_NAME").InnerText.Trim
            End If
            If Len(lbl.Text) > 15 Then
                lbl.Text = VB.Mid(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/LAST_NAME").InnerText.Trim, 1, 1)
            End If
            ' The name is at most 15 characters here, so padding to 15 never goes negative. The
            ' later columns follow the same two-character limit as in ShowTeam.
            lbl.Text = lbl.Text & VB.Space(15 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/POS1").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(18 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/POS2").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(21 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/RatX").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(24 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/RatA").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(27 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/RatB").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(30 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/RatC").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(33 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/RatD").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(36 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/RatE").InnerText.Trim
            lbl.Text = lbl.Text & VB.Space(39 - Len(lbl.Text)) & " " & xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & x & "]/PLATOON[" & z & "]").InnerText.Trim) & "]/INJURY").InnerText.Trim


        End If
    End Sub

    ''' <summary>
    ''' Sets PlayerCurrentRecord from the selected row and opens the player display as a modal
    ''' dialog. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        If List1.SelectedIndex >= 0 Then
            If TypeOfGame = "INTERNETJOIN" Then
                ' Computed from the team block and the row position. For example, team 2, row 0
                ' gives 101.
                PlayerCurrentRecord = (TeamBritero.TeamCurrentRecord - 1) * 100 + List1.SelectedIndex + 1
            Else
                ' In XML mode the record is read from the team's PLAYERNUMBER list at the row's
                ' 1-based position.
                PlayerCurrentRecord = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLAYERS/PLAYERNUMBER[" & List1.SelectedIndex + 1 & "]").InnerText.Trim)
            End If
            Dim frm As New frmDisplayPlayer
            frm.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Decides whether the selected roster player may go into slot x (zero-based) of the selected
    ''' platoon, and reports the outcome in lblInfo. It returns False with no message when no
    ''' platoon is chosen, and False when no row is selected.
    ''' </summary>
    Public Function CheckPlayer(ByVal x As Integer) As Boolean
        Dim z As Integer
        Dim ChangeStr As String
        Dim Pos1 As String
        Dim Pos2 As String
        Dim Result As Boolean
        ' The slot becomes 1-based to match PLATOON and PLATOONLABEL positions.
        x = x + 1
        If cboPlatoons.SelectedIndex <= 0 Then
            CheckPlayer = False
            Exit Function
        End If
        If List1.SelectedIndex >= 0 Then
            ' Maps the selected list row to a player record in the team's block of 100, skipping
            ' the empty slots the list leaves out. Team 1 uses records 1-100 and team 2 uses
            ' 101-200. For example, team 2, row 4 with no empty slots before it gives 105.
            z = RowRecord(List1.SelectedIndex)
            ' RowRecord returns 0 when the row has no matching record. Anything above 200 lies
            ' outside both team blocks.
            If z = 0 Or z > 200 Then
                CheckPlayer = False
                lblInfo.Text = "Substitution Disallowed"
                Exit Function
            End If
            '  Check to see if this player is already on this platoon.
            If TypeOfGame = "INTERNETJOIN" Then
                ' A player already in any of the platoon's 11 slots is refused. In this mode no
                ' message is shown.
                For i As Integer = 1 To 11
                    If z = GlobalBritero.Platoons(TeamBritero.TeamCurrentRecord, cboPlatoons.SelectedIndex, i) Then
                        CheckPlayer = False
                        Exit Function
                    End If
                Next
                ' Reads the player's record from the open random-access file at position
                ' PlayerNumbers(z) to get both listed positions.
                FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, CLng(GlobalBritero.PlayerNumbers(z)))
                Pos1 = PlayerBritero2006.Player.Position1.Trim
                Pos2 = PlayerBritero2006.Player.Position2.Trim
            Else
                ' XML-mode duplicate check compares z with the record number stored in each of the
                ' platoon's slots.
                For i As Integer = 1 To 11
                    If z = Val(xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & cboPlatoons.SelectedIndex & "]/PLATOON[" & i & "]").InnerText.Trim) Then
                        CheckPlayer = False
                        lblInfo.Text = "Player is already on this platoon."
                        Exit Function
                    End If
                Next
                Pos1 = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & z & "]/POS1").InnerText.Trim
                Pos2 = xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & z & "]/POS2").InnerText.Trim
            End If
            ' This text is only temporary, because every path below overwrites lblInfo.
            lblInfo.Text = Pos1 & Pos2
            '       Check to see if this player is eligible to play this position
            If cboPlatoons.SelectedIndex <= 10 Then
                ' This read is not inside a Try, so a missing label throws out of the click
                ' handler.
                ChangeStr = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & cboPlatoons.SelectedIndex & "]/PLATOONLABEL[" & x & "]").InnerText.Trim
                Select Case ChangeStr
                    Case "QB"
                        If Pos1 = "QB" Or Pos2 = "QB" Then Result = True
                    Case "RB", "FB", "HB"
                        If Pos1 = "RB" Or Pos2 = "RB" Then Result = True
                    Case "WR", "SE", "FL", "F1", "F2", "S1", "S2"
                        If Pos1 = "WR" Or Pos2 = "WR" Or Pos1 = "TE" Or Pos2 = "TE" Then Result = True
                    Case "TE", "T1", "T2"
                        If Pos1 = "TE" Or Pos2 = "TE" Then Result = True
                    Case "T", "RT", "LT"
                        If Pos1 = "T" Or Pos2 = "T" Then Result = True
                    Case "G", "LG", "RG"
                        If Pos1 = "G" Or Pos2 = "G" Then Result = True
                    Case "C"
                        If Pos1 = "C" Or Pos2 = "C" Then Result = True
                    Case "DT", "NT", "LDT", "RDT"
                        If Pos1 = "DT" Or Pos2 = "DT" Then Result = True
                    Case "DE", "RDE", "LDE"
                        If Pos1 = "DE" Or Pos2 = "DE" Then Result = True
                    Case "LB", "OLB", "RLB", "LLB", "MLB", "RILB", "LILB", "ILB"
                        If Pos1 = "LB" Or Pos2 = "LB" Then Result = True
                    Case "CB", "RCB", "LCB"
                        If Pos1 = "CB" Or Pos2 = "CB" Then Result = True
                    Case "LB/S"
                        If Pos1 = "S" Or Pos2 = "S" Or Pos1 = "LB" Or Pos2 = "LB" Then Result = True
                    Case "S", "SS", "FS"
                        If Pos1 = "S" Or Pos2 = "S" Then Result = True
                    Case "DB1", "DB2"
                        If Pos1 = "CB" Or Pos2 = "CB" Or Pos1 = "S" Or Pos2 = "S" Then Result = True

                End Select
            Else
                ' For platoons above 10 only "K" and "P" slots are checked. Any other label
                ' accepts every player.
                ChangeStr = xmlPlatoon.SelectSingleNode("/PLATOONDATA/PLATOON[" & cboPlatoons.SelectedIndex & "]/PLATOONLABEL[" & x & "]").InnerText.Trim
                Select Case ChangeStr
                    Case "K"
                        If Pos1 = "K" Or Pos2 = "K" Then Result = True
                    Case "P"
                        If Pos1 = "P" Or Pos2 = "P" Then Result = True
                    Case Else
                        Result = True
                End Select
            End If
            ' Result starts False and is set True only by a matching Case, so reaching here
            ' without a match reports the player as not eligible.
            If Result = True Then
                lblInfo.Text = "Making substitution"
                CheckPlayer = Result
                Exit Function
            Else
                lblInfo.Text = "Player is not eligible to play this position."
                CheckPlayer = Result
                Exit Function
            End If
        Else
            ' With no row selected, the method returns the default False without changing lblInfo.
            CheckPlayer = Result
        End If

    End Function
    ''' <summary>
    ''' Turns a zero-based list row back into a player record number. It counts shown records with
    ''' the same tests ShowTeam and ShowTeamI use, and returns 0 if the row is past the end.
    ''' </summary>
    Private Function RowRecord(ByVal row As Integer) As Integer
        ' Starting at -1 makes the first counted record equal row 0. For example, if records 1 and
        ' 2 are blank and 3 is filled, row 0 returns 3.
        Dim n As Integer = -1
        For i As Integer = ((TeamBritero.TeamCurrentRecord - 1) * 100) + 1 To ((TeamBritero.TeamCurrentRecord - 1) * 100) + 100
            Try
                If TypeOfGame = "INTERNETJOIN" Then
                    If PlayerNumbers(i) <> 0 Then n = n + 1
                ElseIf xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & i & "]/NUMBR").InnerText.Trim <> "" Then
                    n = n + 1
                End If
            Catch
            End Try
            ' The check runs right after each count, so the first record that brings n up to row
            ' is returned.
            If n = row Then Return i
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Puts the selected roster player into slot x (zero-based) of the selected platoon, saves or
    ''' updates the shared state, and redraws. Callers run CheckPlayer first.
    ''' </summary>
    Public Sub AddPlayer(ByVal x As Integer)
        Dim el As XmlElement
        Dim plat As Integer
        Dim p As String
        Dim str As String
        Dim xmlDoc As New XmlDocument
        ' The slot becomes 1-based for Platoons and XML positions. OffenseNumber and DefenseNumber
        ' below use x - 1 because they are zero-based.
        x = x + 1
        If List1.SelectedIndex < 0 Then Exit Sub
        PlayerCurrentRecord = RowRecord(List1.SelectedIndex)
        ' Nothing is stored when the row does not map to a record.
        If PlayerCurrentRecord <= 0 Then Exit Sub
        If cboPlatoons.SelectedIndex <= 0 Then Exit Sub
        If TypeOfGame = "INTERNETJOIN" Then
            GlobalBritero.Platoons(TeamBritero.TeamCurrentRecord, cboPlatoons.SelectedIndex, x) = PlayerCurrentRecord
            ' The incoming player is marked "U" and the player leaving the matching lineup slot is
            ' marked "N".
            PlayerStatus(PlayerCurrentRecord) = "U"
            ' When OffensiveTeam equals RemoteIs the offensive lineup arrays are updated,
            ' otherwise the defensive ones. The slot number indexes both.
            If OffensiveTeam = RemoteIs Then
                PlayerStatus(OffenseNumber(x - 1)) = "N"
                OffenseNumber(x - 1) = PlayerCurrentRecord
                OffenseName(x - 1) = PlayerNames(PlayerCurrentRecord)
            Else
                PlayerStatus(GlobalBritero.DefenseNumber(x - 1)) = "N"
                DefenseNumber(x - 1) = PlayerCurrentRecord
                DefenseName(x - 1) = PlayerNames(PlayerCurrentRecord)
            End If
            ' Redrawing through ShowPlatoonI also rebuilds the roster list, so the ">" markers
            ' move to the new player.
            ShowPlatoonI(cboPlatoons.SelectedIndex)
        Else
            ' The record number is written as the slot element's text. If the node is missing, el
            ' is Nothing and the assignment throws.
            el = xmlStats.SelectSingleNode("/STATSDATA/TEAMDATA[" & TeamBritero.TeamCurrentRecord & "]/PLATOONS[" & cboPlatoons.SelectedIndex & "]/PLATOON[" & x & "]")
            el.InnerText = PlayerCurrentRecord
            ' The whole stats file is saved after every single substitution.
            xmlStats.Save(StatsBritero.StatsFile)
            ShowPlatoon(cboPlatoons.SelectedIndex)
        End If


    End Sub

    ''' <summary>
    ''' Each forward button passes its own zero-based slot, matching the label pair with the same
    ''' number. AddPlayer runs only when CheckPlayer approves.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward0.Click
        If CheckPlayer(0) Then
            AddPlayer(0)
        End If
    End Sub

    Private Sub btnForward1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward1.Click
        If CheckPlayer(1) Then
            AddPlayer(1)
        End If
    End Sub

    Private Sub btnForward2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward2.Click
        If CheckPlayer(2) Then
            AddPlayer(2)
        End If
    End Sub

    Private Sub btnForward3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward3.Click
        If CheckPlayer(3) Then
            AddPlayer(3)
        End If
    End Sub

    Private Sub btnForward4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward4.Click
        If CheckPlayer(4) Then
            AddPlayer(4)
        End If
    End Sub

    Private Sub btnForward5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward5.Click
        If CheckPlayer(5) Then
            AddPlayer(5)
        End If
    End Sub

    Private Sub btnForward6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward6.Click
        If CheckPlayer(6) Then
            AddPlayer(6)
        End If
    End Sub

    Private Sub btnForward7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward7.Click
        If CheckPlayer(7) Then
            AddPlayer(7)
        End If
    End Sub

    Private Sub btnForward8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward8.Click
        If CheckPlayer(8) Then
            AddPlayer(8)
        End If
    End Sub

    Private Sub btnForward9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward9.Click
        If CheckPlayer(9) Then
            AddPlayer(9)
        End If
    End Sub

    ''' <summary>
    ''' The last button covers slot 11, the highest slot the platoon arrays and XML use.
    ''' </summary>
    Private Sub btnForward10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward10.Click
        If CheckPlayer(10) Then
            AddPlayer(10)
        End If
    End Sub



    ''' <summary>
    ''' Opens the compiled help file whose path was set when the form loaded.
    ''' </summary>
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

End Class
