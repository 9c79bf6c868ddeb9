' Builds fixed-width text reports for the current team and sends them to the printer; it also
' copies a player list to the clipboard and routes the position buttons to DisplayPositions. Team
' and player records are read by record number with FileGet from the files opened as TeamNum and
' PlayerNum, into the shared Team and Player structures. PreparePlatoons and PrepareDepthChart
' leave their report in the shared txt and StringToPrint fields. Each print handler calls its
' builder first, shows txt in txt1, then applies the shared PrintPageSettings to PrintDocument1
' and prints through PrintDialog1. The depth chart builder appends to txt, so its handler must
' seed txt with the offense heading before calling it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmDraft
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Lays out five blocks of four side-by-side columns for team record x, each column being one
	''' lineup of eleven slots. For each block it first picks the four headings, four arrays of
	''' player record numbers taken from Team, and a position label for each slot. It then writes a
	''' heading row and eleven player rows, and a slot holding 0 is left blank.
	''' </summary>
	Public Sub PreparePlatoons(ByVal x As Short)
		
		Dim r3 As String
		Dim r4 As String
		Dim a As Short
		Dim n As Short
		Dim y As String
		Dim z As String
		Dim platoon(10) As Integer
		Dim RichPosition(10) As String
		Dim package(10) As Integer
		Dim rpackagename As String
		Dim packagename(10) As String
		Dim bpackage(10) As Integer
		Dim rbpackage As String
		Dim bpackagename(10) As String
		Dim kpackage(10) As Integer
		Dim kpackagename(10) As String
		Dim rp As String
		
		' Side and top margins are set to zero and the bottom to 1 on the shared
		' PrintPageSettings, which the platoon print handler applies after this call; the depth
		' chart handler later overwrites them with its own values.
		PrintPageSettings.Margins.Left = 0
		PrintPageSettings.Margins.Top = 0
		PrintPageSettings.Margins.Bottom = 1
		PrintPageSettings.Margins.Right = 0
		
        ' Takes the two characters that end just before the path's last character. For a
        ' 10-character FilePath, Mid starts at position 8 and returns characters 8 and 9. The
        ' result is placed in the team heading.
        y = Mid(FilePath, Len(FilePath) - 2, 2)
		
        FileGet(TeamNum, Team, x)
		' The heading ends in a newline and z is cleared after the first row, so the heading
		' appears only above the first block.
		z = Trim(Team.TeamName) & " " & y & " Platoons" & vbNewLine
		For a = 1 To 5
			
			Select Case a
				
				Case 1
                    ' Only the four record-number arrays depend on n. The headings and label
                    ' tables are the same on every pass, so repeating them eleven times gives the
                    ' same result as setting them once.
                    For n = 0 To 10
                        r3 = "Pro Set"
                        r4 = "2-TE"
                        rpackagename = "Long"
                        rp = "Punt"
                        ' Label arrays are indexed like the record arrays, so slot n of a column
                        ' is shown with label n.
                        platoon(n) = Team.OPackage1(n)
                        RichPosition(0) = "QB"
                        RichPosition(1) = "SE"
                        RichPosition(2) = "FL"
                        RichPosition(3) = "TE"
                        RichPosition(4) = "FB"
                        RichPosition(5) = "HB"
                        RichPosition(6) = "LT"
                        RichPosition(7) = "LG"
                        RichPosition(8) = "C "
                        RichPosition(9) = "RG"
                        RichPosition(10) = "RT"
                        package(n) = Team.OPackage2(n)
                        packagename(0) = "QB"
                        packagename(1) = "T2"
                        packagename(2) = "FL"
                        packagename(3) = "T1"
                        packagename(4) = "FB"
                        packagename(5) = "HB"
                        packagename(6) = "LT"
                        packagename(7) = "LG"
                        packagename(8) = "C "
                        packagename(9) = "RG"
                        packagename(10) = "RT"
                        bpackage(n) = Team.OPackage3(n)
                        bpackagename(0) = "QB"
                        bpackagename(1) = "SE"
                        bpackagename(2) = "F1"
                        bpackagename(3) = "TE"
                        bpackagename(4) = "F2"
                        bpackagename(5) = "HB"
                        bpackagename(6) = "LT"
                        bpackagename(7) = "LG"
                        bpackagename(8) = "C "
                        bpackagename(9) = "RG"
                        bpackagename(10) = "RT"
                        kpackage(n) = Team.PTPackage(n)
                        kpackagename(0) = "LW"
                        kpackagename(1) = "LE"
                        kpackagename(2) = "LT"
                        kpackagename(3) = "LG"
                        kpackagename(4) = "C "
                        kpackagename(5) = "RG"
                        kpackagename(6) = "RT"
                        kpackagename(7) = "RE"
                        kpackagename(8) = "RW"
                        kpackagename(9) = "UP"
                        kpackagename(10) = "P "
                    Next n
					
				' In this block the third column lists offensive backups by group rather than by
				' lineup slot, so its labels repeat (three OL, three RB, three WR).
				Case 2
                    For n = 0 To 10
                        r3 = "4-WR"
                        r4 = "Ace"
                        rpackagename = "Off Subs"
                        rp = "Punt Ret"
                        platoon(n) = Team.OPackage4(n)
                        RichPosition(0) = "QB"
                        RichPosition(1) = "S1"
                        RichPosition(2) = "F1"
                        RichPosition(3) = "S2"
                        RichPosition(4) = "F2"
                        RichPosition(5) = "HB"
                        RichPosition(6) = "LT"
                        RichPosition(7) = "LG"
                        RichPosition(8) = "C "
                        RichPosition(9) = "RG"
                        RichPosition(10) = "RT"
                        package(n) = Team.OPackage5(n)
                        packagename(0) = "QB"
                        packagename(1) = "SE"
                        packagename(2) = "F1"
                        packagename(3) = "TE"
                        packagename(4) = "F2"
                        packagename(5) = "HB"
                        packagename(6) = "LT"
                        packagename(7) = "LG"
                        packagename(8) = "C "
                        packagename(9) = "RG"
                        packagename(10) = "RT"
                        bpackage(n) = Team.OBackups(n)
                        bpackagename(0) = "OL"
                        bpackagename(1) = "OL"
                        bpackagename(2) = "OL"
                        bpackagename(3) = "QB"
                        bpackagename(4) = "RB"
                        bpackagename(5) = "RB"
                        bpackagename(6) = "RB"
                        bpackagename(7) = "WR"
                        bpackagename(8) = "WR"
                        bpackagename(9) = "WR"
                        bpackagename(10) = "TE"
                        kpackage(n) = Team.PTRetPackage(n)
                        kpackagename(0) = "LLB"
                        kpackagename(1) = "LDE"
                        kpackagename(2) = "LDT"
                        kpackagename(3) = "MLB"
                        kpackagename(4) = "RDT"
                        kpackagename(5) = "RDE"
                        kpackagename(6) = "RLB"
                        kpackagename(7) = "LCB"
                        kpackagename(8) = "RCB"
                        kpackagename(9) = "R1 "
                        kpackagename(10) = "R2 "
                    Next n
					
				' The fourth column has only seven numbered labels; slots 7 to 10 get blank
				' two-character labels, which still precede any name those slots hold.
				Case 3
                    For n = 0 To 10
                        r3 = "3-4"
                        r4 = "4-3"
                        rpackagename = "Short"
                        rp = "Spec Subs"
                        platoon(n) = Team.DPackage1(n)
                        RichPosition(0) = "LDE"
                        RichPosition(1) = "NT "
                        RichPosition(2) = "RDE"
                        RichPosition(3) = "LOB"
                        RichPosition(4) = "LIB"
                        RichPosition(5) = "RIB"
                        RichPosition(6) = "ROB"
                        RichPosition(7) = "LCB"
                        RichPosition(8) = "RCB"
                        RichPosition(9) = "SS "
                        RichPosition(10) = "FS "
                        package(n) = Team.DPackage2(n)
                        packagename(0) = "LDE"
                        packagename(1) = "LDT"
                        packagename(2) = "RDT"
                        packagename(3) = "RDE"
                        packagename(4) = "LLB"
                        packagename(5) = "MLB"
                        packagename(6) = "RLB"
                        packagename(7) = "LCB"
                        packagename(8) = "RCB"
                        packagename(9) = "SS "
                        packagename(10) = "FS "
                        bpackage(n) = Team.DPackage3(n)
                        bpackagename(0) = "LDE"
                        bpackagename(1) = "LDT"
                        bpackagename(2) = "NT "
                        bpackagename(3) = "RDT"
                        bpackagename(4) = "RDE"
                        bpackagename(5) = "LLB"
                        bpackagename(6) = "RLB"
                        bpackagename(7) = "LCB"
                        bpackagename(8) = "RCB"
                        bpackagename(9) = "SS "
                        bpackagename(10) = "FS "
                        kpackage(n) = Team.SBackups(n)
                        kpackagename(0) = "1 "
                        kpackagename(1) = "2 "
                        kpackagename(2) = "3 "
                        kpackagename(3) = "4 "
                        kpackagename(4) = "5 "
                        kpackagename(5) = "6 "
                        kpackagename(6) = "7 "
                        kpackagename(7) = "  "
                        kpackagename(8) = "  "
                        kpackagename(9) = "  "
                        kpackagename(10) = "  "
                    Next n
					
				Case 4
                    For n = 0 To 10
                        r3 = "Nickel"
                        r4 = "Dime"
                        rpackagename = "Def Subs"
                        rp = "FG"
                        platoon(n) = Team.DPackage4(n)
                        RichPosition(0) = "LDE"
                        RichPosition(1) = "LDT"
                        RichPosition(2) = "RDT"
                        RichPosition(3) = "RDE"
                        RichPosition(4) = "LLB"
                        RichPosition(5) = "NB "
                        RichPosition(6) = "RLB"
                        RichPosition(7) = "LCB"
                        RichPosition(8) = "RCB"
                        RichPosition(9) = "SS "
                        RichPosition(10) = "FS "
                        package(n) = Team.DPackage5(n)
                        packagename(0) = "LDE"
                        packagename(1) = "LDT"
                        packagename(2) = "RDT"
                        packagename(3) = "RDE"
                        packagename(4) = "NB "
                        packagename(5) = "MLB"
                        packagename(6) = "DB "
                        packagename(7) = "LCB"
                        packagename(8) = "RCB"
                        packagename(9) = "SS "
                        packagename(10) = "FS "
                        bpackage(n) = Team.DBackups(n)
                        bpackagename(0) = "DL "
                        bpackagename(1) = "DL "
                        bpackagename(2) = "DL "
                        bpackagename(3) = "LB "
                        bpackagename(4) = "LB "
                        bpackagename(5) = "LB "
                        bpackagename(6) = "DB "
                        bpackagename(7) = "DB "
                        bpackagename(8) = "DB "
                        bpackagename(9) = "   "
                        bpackagename(10) = "   "
                        kpackage(n) = Team.FieldGoal(n)
                        kpackagename(0) = "LW"
                        kpackagename(1) = "LE"
                        kpackagename(2) = "LT"
                        kpackagename(3) = "LG"
                        kpackagename(4) = "C "
                        kpackagename(5) = "RG"
                        kpackagename(6) = "RT"
                        kpackagename(7) = "RE"
                        kpackagename(8) = "RW"
                        kpackagename(9) = "H "
                        kpackagename(10) = "K "
                    Next n
					
				' The kickoff block fills only two columns. The third and fourth headings are
				' empty and their record numbers are forced to 0, so every row pads those cells
				' with blanks.
				Case 5
                    For n = 0 To 10
                        r3 = "Kickoff"
                        r4 = "KO Ret"
                        rpackagename = ""
                        rp = ""
                        platoon(n) = Team.KOPackage(n)
                        RichPosition(0) = "LE"
                        RichPosition(1) = "LW"
                        RichPosition(2) = "LT"
                        RichPosition(3) = "LG"
                        RichPosition(4) = "LS"
                        RichPosition(5) = "RG"
                        RichPosition(6) = "RT"
                        RichPosition(7) = "RW"
                        RichPosition(8) = "RE"
                        RichPosition(9) = "RS"
                        RichPosition(10) = "K "
                        package(n) = Team.KORetPackage(n)
                        packagename(0) = "LW"
                        packagename(1) = "FW"
                        packagename(2) = "LT"
                        packagename(3) = "LG"
                        packagename(4) = "C "
                        packagename(5) = "RG"
                        packagename(6) = "RT"
                        packagename(7) = "BW"
                        packagename(8) = "RW"
                        packagename(9) = "R1"
                        packagename(10) = "R2"
                        bpackage(n) = 0
                        bpackagename(0) = "  "
                        bpackagename(1) = "  "
                        bpackagename(2) = "  "
                        bpackagename(3) = "  "
                        bpackagename(4) = "  "
                        bpackagename(5) = "  "
                        bpackagename(6) = "  "
                        bpackagename(7) = "  "
                        bpackagename(8) = "  "
                        bpackagename(9) = "   "
                        bpackagename(10) = "   "
                        kpackage(n) = 0
                        kpackagename(0) = "  "
                        kpackagename(1) = "  "
                        kpackagename(2) = "  "
                        kpackagename(3) = "  "
                        kpackagename(4) = "  "
                        kpackagename(5) = "  "
                        kpackagename(6) = "  "
                        kpackagename(7) = "  "
                        kpackagename(8) = "  "
                        kpackagename(9) = "  "
                        kpackagename(10) = "  "
                    Next n
					
			End Select
			
			' For the first block z still holds the team heading, so the text starts with the
			' heading and a blank line; later blocks start with only a blank line.
			txt = z & vbNewLine
			' Each cell except the last is padded to 25 characters with Space(25 - Len). This
			' requires every heading and cell text to be at most 25 characters long, because Space
			' rejects a negative count.
			txt = txt & r3 & Space(25 - Len(r3)) & r4 & Space(25 - Len(r4)) & rpackagename & Space(25 - Len(rpackagename)) & rp & vbNewLine
			
            For n = 0 To 10

                ' Record number 0 marks an empty slot. A nonzero value is read from the player
                ' file and shown as the label, a space, the first initial, a period and the
                ' trimmed last name.
                If platoon(n) <> 0 Then

                    FileGet(PlayerNum, Player, platoon(n))

                    r3 = RichPosition(n) & " " & Mid(Player.FirstName, 1, 1) & "." & Player.LastName.Trim()

                Else

                    ' An empty slot becomes 20 spaces, which the padding then widens to 25.
                    r3 = Space(20)

                End If

                If package(n) <> 0 Then

                    FileGet(PlayerNum, Player, package(n))

                    r4 = packagename(n) & " " & Mid(Player.FirstName, 1, 1) & "." & Player.LastName.Trim()

                Else

                    r4 = Space(20)

                End If

                If bpackage(n) <> 0 Then

                    FileGet(PlayerNum, Player, bpackage(n))

                    rpackagename = bpackagename(n) & " " & Mid(Player.FirstName, 1, 1) & "." & Player.LastName.Trim()

                Else

                    rpackagename = Space(20)

                End If

                If kpackage(n) <> 0 Then

                    FileGet(PlayerNum, Player, kpackage(n))

                    rp = kpackagename(n) & " " & Mid(Player.FirstName, 1, 1) & "." & Player.LastName.Trim()

                Else

                    rp = Space(20)

                End If



                ' The fourth cell is not padded, so rows can end at different lengths.
                txt = txt & r3 & Space(25 - Len(r3)) & r4 & Space(25 - Len(r4)) & rpackagename & Space(25 - Len(rpackagename)) & rp
                ' txt carries the block's heading lines only into the first row of each block.
                ' Emptying txt and z afterwards keeps every later row to a single line. rbpackage
                ' starts as Nothing, which concatenation treats as an empty string.
                rbpackage = rbpackage & txt & vbNewLine
                txt = ""
                z = ""
            Next n
			
		Next a
		
        ' The finished report is left in both txt and StringToPrint.
        txt = rbpackage

        StringToPrint = txt

	End Sub

    ''' <summary>
    ''' Builds the platoon report for the current team record, shows it in txt1, and prints it if
    ''' the user confirms the print dialog.
    ''' </summary>
    Private Sub mnuPrintPlatoonsTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPlatoonsTeam.Click
        Dim PrintAnswer As Windows.Forms.DialogResult

        ' This call must run before the page settings are applied, because it sets the margins
        ' they carry.
        PreparePlatoons(TeamCurrentRecord)
        txt1.Text = txt
        Try
            PrintDocument1.DefaultPageSettings = PrintPageSettings
            ' Assigning Document makes the dialog edit PrintDocument1's own PrinterSettings
            ' object, so the copy below assigns that same object back.
            PrintDialog1.Document = PrintDocument1
            PrintAnswer = PrintDialog1.ShowDialog()
            If PrintAnswer = Windows.Forms.DialogResult.OK Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument1.Print()
            End If
        Catch Ex As Exception
            ' Any failure in setting up the print or in Print itself is shown in a message box and
            ' not rethrown.
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a position-by-position roster for team record x to txt without clearing it first, so
    ''' the caller must supply the offense heading. For each of 15 groups it scans all 100 roster
    ''' slots of Team.Players and lists players whose Position1 matches the group code y or, when it
    ''' is set, the extra code z.
    ''' </summary>
    Sub PrepareDepthChart(ByVal x As Short)

        Dim a As Short
        Dim j As Short
        Dim y As String
        Dim z As String


        FileGet(TeamNum, Team, x)
        ' The column legend is written once, above the offense groups.
        txt = txt & Space(36) & "(x A B C D E Age Inj KR  PR  KC  PC)" & vbNewLine
        ' j = 4 has no case, so y and z both stay empty. The match then selects only players whose
        ' trimmed Position1 is empty, and lists them after the centers with no heading.
        For j = 1 To 15
            y = ""
            z = ""
            Select Case j
                Case 1
                    txt = txt & "TACKLES:" & vbNewLine
                    y = "T"
                Case 2
                    txt = txt & "GUARDS:" & vbNewLine
                    y = "G"
                Case 3
                    txt = txt & "CENTERS:" & vbNewLine
                    y = "C"
                    ' z adds a second code to a group: players coded OL are listed with the
                    ' centers, DL with the defensive tackles, and DB with the cornerbacks.
                    z = "OL"
                Case 5
                    txt = txt & "QUARTERBACKS:" & vbNewLine
                    y = "QB"
                Case 6
                    txt = txt & "RUNNING BACKS:" & vbNewLine
                    y = "RB"
                Case 7
                    txt = txt & "WIDE RECEIVERS:" & vbNewLine
                    y = "WR"
                Case 8
                    txt = txt & "TIGHT ENDS:" & vbNewLine
                    y = "TE"
                Case 9
                    ' Group 9 starts the defense section with three blank lines and a second team
                    ' heading.
                    txt = txt & vbNewLine
                    txt = txt & vbNewLine
                    txt = txt & vbNewLine
                    txt = txt & Trim(Team.TeamName) & " Depth Chart...DEFENSE" & vbNewLine
                    txt = txt & vbNewLine
                    txt = txt & "DEFENSE ENDS:" & vbNewLine
                    y = "DE"
                Case 10
                    txt = txt & "DEFENSE TACKLES:" & vbNewLine
                    y = "DT"
                    z = "DL"
                Case 11
                    txt = txt & "LINEBACKERS:" & vbNewLine
                    y = "LB"
                Case 12
                    txt = txt & "CORNERBACKS:" & vbNewLine
                    y = "CB"
                    z = "DB"
                Case 13
                    txt = txt & "SAFETIES:" & vbNewLine
                    y = "S"
                Case 14
                    txt = txt & "PUNTERS:" & vbNewLine
                    y = "P"
                Case 15
                    txt = txt & "KICKERS:" & vbNewLine
                    y = "K"
            End Select
            For a = 1 To 100
                ' A zero entry is an empty roster slot. Each group rescans the whole roster, so
                ' one chart can make up to 1500 player reads (15 groups × 100 slots).
                If Team.Players(a) <> 0 Then
                    FileGet(PlayerNum, Player, Team.Players(a))
                    ' The AndAlso guard stops an empty z from matching players with a blank
                    ' position in groups that set only y.
                    If Trim(Player.Position1) = Trim(y) Or (Trim(z) <> "" AndAlso Trim(Player.Position1) = Trim(z)) Then
                        ' Name and position fields are joined without trimming. The ratings use
                        ' index 0 of each rating array, and each line ends with a blank underline.
                        txt = txt & Space(5) & Player.Uniform & "  " & Player.LastName & Player.FirstName & Player.Position1 & " " & Player.Position2 & " " & Player.RatingX(0).ToString() & " " & Player.RatingA(0).ToString() & " " & Player.RatingB(0).ToString() & " " & Player.RatingC(0).ToString() & " " & Player.RatingD(0).ToString() & " " & Player.RatingE(0).ToString() & " " & Player.Age & "  " & Player.Injury & "  " & Trim(Player.KRRating) & Player.KRLetter & "  " & Trim(Player.PRRating) & Player.PRLetter & "  " & Trim(Player.KCRating) & Player.KCLetter & "  " & Trim(Player.PCRating) & Player.PCLetter & "   " & "______________________________" & vbNewLine
                    End If
                End If
            Next a
        Next j
        ' Only StringToPrint is set here, because txt already holds the same text.
        StringToPrint = txt

    End Sub
    

    ''' <summary>
    ''' Sets its own margins, font and portrait orientation on the shared print objects, then builds
    ''' the depth chart and prints it.
    ''' </summary>
    Private Sub mnuPrintDepthChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintDepthChart.Click
        Dim PrintAnswer As Windows.Forms.DialogResult

        ' These margins replace the zero margins that PreparePlatoons sets, since both handlers
        ' share PrintPageSettings. PrintFont stays at 8-point Courier New after this handler runs,
        ' because the platoon handler never resets it.
        PrintPageSettings.Margins.Left = 25
        PrintPageSettings.Margins.Top = 25
        PrintPageSettings.Margins.Bottom = 50
        PrintPageSettings.Margins.Right = 25

        'set font to smaller font
        PrintFont = New Font("Courier New", 8)

        'set orientation (doesn't print 'landscape')
        PrintPageSettings.Landscape = False

        PrintDocument1.DefaultPageSettings = PrintPageSettings

        ' The team is read here only to seed txt with the offense heading. PrepareDepthChart reads
        ' the same record again and appends to that text.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        txt = Trim(Team.TeamName) & " Depth Chart...OFFENSE" & vbNewLine
        PrepareDepthChart(TeamCurrentRecord)
        txt1.Text = txt
        Try
            PrintDocument1.DefaultPageSettings = PrintPageSettings
            PrintDialog1.Document = PrintDocument1
            PrintAnswer = PrintDialog1.ShowDialog()
            If PrintAnswer = Windows.Forms.DialogResult.OK Then
                ' Printing uses the choices made in the dialog, since the dialog edited
                ' PrintDocument1.PrinterSettings directly.
                PrintDocument1.Print()
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one line per player record, giving the record number followed by the last and first
    ''' name, to the clipboard. The local txt hides the form's txt, so any report text built for
    ''' printing is left untouched.
    ''' </summary>
    Private Sub mnuTextAllPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextAllPlayers.Click
        Dim r As Short
        Dim txt As String

        txt = ""

        ' If PlayerLastRecord is 0 the loop is skipped and txt stays empty, and Clipboard.SetText
        ' throws an exception for an empty string.
        For r = 1 To PlayerLastRecord

            FileGet(PlayerNum, Player, r)

            ' FirstName is not trimmed, so any trailing spaces it holds are copied as well.
            txt = txt & r.ToString & " " & Player.LastName.Trim() & " " & Player.FirstName & vbNewLine
        Next r

        Clipboard.SetText(txt)


    End Sub

  
    ''' <summary>
    ''' The ten position buttons each pass a fixed index to DisplayPositions, 0 through 9 in the
    ''' order OL, QB, RB, WR, TE, DL, LB, DB, P, K.
    ''' </summary>
    Private Sub btnOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOL.Click
        DisplayPositions(0)

    End Sub

    Private Sub btnQB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQB.Click
        DisplayPositions(1)
    End Sub

    Private Sub btnRB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRB.Click
        DisplayPositions(2)
    End Sub

    Private Sub btnWR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWR.Click
        DisplayPositions(3)
    End Sub

    Private Sub btnTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTE.Click
        DisplayPositions(4)
    End Sub

    Private Sub btnDL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDL.Click
        DisplayPositions(5)
    End Sub

    Private Sub btnLB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB.Click
        DisplayPositions(6)
    End Sub

    Private Sub btnDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDB.Click
        DisplayPositions(7)
    End Sub

    Private Sub btnP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP.Click
        DisplayPositions(8)
    End Sub

    Private Sub btnK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK.Click
        DisplayPositions(9)
    End Sub
End Class
