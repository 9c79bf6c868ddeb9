Option Strict Off
Option Explicit On
Partial Public Class frmNameImporter
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Imports one season's CSV into the player file open as PlayerNum. Each data row updates the
    ''' first matching record, adds a new record, or adds a line to the report copied to the
    ''' clipboard. SSFile, Records, StatsCount, StatsNumber and StatsFound must already describe the
    ''' CSV before this runs.
    ''' </summary>
    Sub UniversalImport()
        ' c counts the rows read so far and serves as both the progress value and the TempNames
        ' index. b is reused three times: for the "0" preset, for the field loop and as the record
        ' number in the player scan. d indexes the grade columns for a new player. Being Short,
        ' each holds at most 32767.
        Dim c, b, d As Short
        ' h collects the report text that is copied to the clipboard at the end. h2 is scratch
        ' space that holds the old Position1 while positions are reordered by grade.
        Dim h, h2 As String
        Dim found As Boolean
        ' TempString holds one CSV row, indexed by logical column number rather than by position
        ' in the file. Slot 0 takes the row's ID and slots 1 to 300 take fields, so every
        ' StatsNumber entry has to fall within 1 to 300.
        Dim TempString(300) As String

        ' h2 is read only inside the swap branches, and each of those sets it first, so clearing
        ' it here only gives it a defined starting value.
        h2 = ""
        ' h starts as a space rather than an empty string. Clipboard.SetText throws on an empty
        ' string, and the space keeps it from ever being empty when nothing was listed.
        h = " "
        ' The season is needed to derive ages. Val gives 0 for a blank or non-numeric entry, and
        ' that is rejected here.
        If Val(txtSeason.Text) = 0 Then
            MsgBox("Input the season into the season text box.")
            ' Focus goes back to the season box so the user can type a value and start the import
            ' again.
            txtSeason.Focus()
            ' Nothing has been opened and no file number has been taken yet, so leaving here needs
            ' no cleanup.
            Exit Sub
        End If
        ' A wildcard pattern or a blank name means no file was chosen.
        If SSFile = "*.APC" Or SSFile = "" Or SSFile = vbNullString Then
            ' Leaving here happens before FreeFile, so no file number is reserved and there is
            ' nothing to close.
            Exit Sub
        End If
        ' An empty name is already caught by the test above, so in practice only the CSV filter
        ' pattern leads to this exit.
        If SSFile = "" Or SSFile = "*.CSV" Then
            Exit Sub
        End If
        ' FreeFile supplies an unused file number, so this does not clash with PlayerNum.
        SSNum = FreeFile()
        Try
            ' OpenMode.Input opens the CSV for sequential reading with Input, which splits fields
            ' on commas and honours quoted text.
            FileOpen(SSNum, SSFile, OpenMode.Input)
        Catch
            ' A failed open reports and returns before the Try/Finally below, so FileClose is not
            ' called on a number that was never opened.
            MsgBox("Could not open file.")
            Exit Sub
        End Try
        ' Records is the expected row count, and c below is kept within it so the bar's Value
        ' never exceeds Maximum.
        ProgressBar1.Maximum = Records
        ' Read .csv File

        For b = 1 To 300
            ' Every column starts as "0". Columns missing from the CSV therefore read as 0 through
            ' Val. The "0" tests below also rely on this to mean "keep the stored value".
            ' TempString(0) is not preset here; it is filled from TempNames on each row.
            TempString(b) = "0"
        Next b
        ' pffpos holds the graded position from column 209, normalized to the roster codes so it
        ' can be compared with Position1 to Position3.
        Dim pffpos As String
        ' positionc and position2c hold the upper-cased, trimmed codes from columns 9 and 182 on
        ' the update path. On the new-player path position2c is reused for column 9. exp and draft
        ' hold the experience and draft text.
        Dim positionc, position2c, exp, draft As String
        ' position2c1 and position3c0 hold the untrimmed codes from columns 182 and 185 for a new
        ' player.
        Dim position2c1, position3c0 As String
        ' statusc holds the raw graded position from column 209, which picks the PFFStats2 slot
        ' that receives the column 190 grade.
        Dim statusc As String
        ' ra walks the grade columns on the update path and is also the offset of the PFFStats and
        ' PFFStats2 slot it writes.
        Dim ra As Integer
        ' dstr holds the graded position used to move a slot into Position1 when a higher grade
        ' arrives.
        Dim dstr As String
        ' The Try covers the whole read loop so that the Finally closes the CSV even when a read
        ' or a record write throws. There is no Catch, so the exception still propagates after the
        ' close, and the clipboard step and messages after End Try are skipped.
        Try
        ' EOF is checked only between rows. A file that ends partway through a row makes Input
        ' fail on the next field rather than ending the loop.
        While Not EOF(SSNum)
            ' DoEvents lets the form handle events, including clicks on its own controls, while
            ' the import runs.
            Application.DoEvents()
            ' c starts at 0 from its declaration, so the first row read gets c = 1, which is the
            ' header row.
            c = c + 1
            ' When more rows arrive than Records allows, c wraps to 1, and that row is handled
            ' like the header: it is read and given TempNames(1), but it is neither matched nor
            ' added. For example, with Records = 100 the 101st row gets c = 1.
            If c > Records Then c = 1
            ' The bar advances one step per row, including the header row, so it reaches Maximum
            ' after Records rows.
            ProgressBar1.Value = c
            ' Field b of the physical row is stored at logical column StatsNumber(b). Slots not
            ' listed in StatsNumber are never written and so hold "0" on every row. Listed slots
            ' are overwritten on every row, so no value carries over from the previous row.
            For b = 1 To StatsCount
                ' Input reads one comma-separated field per call. Exactly StatsCount fields must
                ' be read per row, in the order StatsNumber maps them. A row with a missing or
                ' extra field shifts every later field and every later row.
                Input(SSNum, TempString(StatsNumber(b)))
            Next b
            ' The per-row ID comes from TempNames by row number. A new player stores it as
            ' RetroID.
            TempString(0) = TempNames(c)
            ' Row 1 is the header row, so it is read but never matched or added.
            If c <> 1 Then
                ' Every data row scans the whole player file from record 1, so the work grows with
                ' rows times records. For each record the scan tests for a match and, until a
                ' match ends the scan, copies team figures into records whose team equals the
                ' row's team.
                For b = 1 To PlayerLastRecord ' Go through each player
                    ' found is reset for every record. Because a match exits the loop, after the
                    ' loop it still tells whether this row matched.
                    found = False
                    ' A row matches a record by any of three keys, all upper-cased. The first is
                    ' last name, first name and team joined without separators. The second is the
                    ' ID in column 189, but only when that column exists. The third is last name,
                    ' the first letter of column 99, and team. PlayerList, PlayerRetroList and
                    ' PlayerListInitials must be built with the same joining for a match to
                    ' happen.
                    If PlayerList(b) = UCase(TempString(1).Trim) & UCase(TempString(2).Trim) & UCase(TempString(3).Trim) Or (StatsFound(189) And PlayerRetroList(b) = UCase(TempString(189))) Or _
                        PlayerListInitials(b) = UCase(TempString(1).Trim) & UCase(Mid(TempString(99).Trim, 1, 1)) & UCase(TempString(3).Trim) Then ' Identify record

                        ' Records are 1-based. The record is read into Player, changed, and
                        ' written back to the same number below.
                        FileGet(PlayerNum, Player, b)
                        found = True
                        ' StatsRead = 1 marks the record as matched by this import. New players
                        ' instead have the value incremented.
                        Player.StatsRead = 1
                        ' The stored ID is overwritten only when column 189 exists.
                        If StatsFound(189) Then Player.RetroID2018 = UCase(TempString(189))
                        ' StatsFound is tested both as a count (> 0) and directly as a condition;
                        ' with Option Strict Off, any nonzero entry counts as present either way.
                        ' Age is stored as the raw text of column 6.
                        If StatsFound(6) > 0 Then Player.Age = TempString(6)
                        ' Only the first four characters are kept. An eight-digit yyyymmdd value
                        ' therefore yields just the year.
                        If Len(TempString(7)) > 4 Then TempString(7) = Mid(TempString(7), 1, 4)
                        ' Age is derived from the birth year only when no age is stored: season
                        ' minus birth year.
                        If Val(Player.Age) = 0 And Val(TempString(7)) > 0 Then Player.Age = CStr(Val(txtSeason.Text) - Val(TempString(7)))
                        ' "0" in the team column means there is no team in the CSV, so the stored
                        ' team is kept.
                        If UCase(Player.NFLTeam.Trim) <> UCase(TempString(3)) And TempString(3) <> "0" Then
                            ' The team switches only when the column 4 figure exceeds the stored
                            ' GeneralStats(1), which is read before the next statement overwrites
                            ' it. For example, stored 6 and a row with 10 move the player to the
                            ' row's team. A row with 4 keeps the stored team but still replaces
                            ' the figure with 4.
                            If Val(TempString(4)) > Player.GeneralStats(1) Then Player.NFLTeam = Capitalize(TempString(3), 2)
                            ' GeneralStats(1) and GeneralStats(2) are replaced, not added, on both
                            ' branches, whatever chkAddNewData says.
                            If StatsFound(4) Then Player.GeneralStats(1) = Val(TempString(4))
                            If StatsFound(5) Then Player.GeneralStats(2) = Val(TempString(5))
                            ' Injury is recomputed only when the games figure is positive. Zero
                            ' games keeps the old rating.
                            If Player.GeneralStats(1) > 0 Then Player.Injury = InjuryRating(Player.GeneralStats(1))
                        Else
                            ' This branch covers the same team, or no team in the CSV. Only the
                            ' figures are refreshed, and the stored team name stays as it is.
                            If StatsFound(4) Then Player.GeneralStats(1) = Val(TempString(4))
                            If StatsFound(5) Then Player.GeneralStats(2) = Val(TempString(5))
                            ' InjuryRating receives the figure just stored, not the value the
                            ' record held before this row.
                            If Player.GeneralStats(1) > 0 Then Player.Injury = InjuryRating(Player.GeneralStats(1))
                        End If
                        ' Positions change only when this box is checked. Otherwise the stored
                        ' positions are kept.
                        If chkPosition.Checked = True Then
                            ' Trim and UCase let padded or lower-case codes such as " olb" reach
                            ' the LB case.
                            positionc = UCase(TempString(9)).Trim
                            ' Each Case list folds side-specific and alternate codes into one
                            ' roster code. For example, ROLB and ILB both become LB, NT becomes DT
                            ' and TB becomes RB.
                            Select Case positionc
                                Case "MLB", "LB", "OLB", "ILB", "RILB", "LILB", "ROLB", "LOLB", "LLB", "RLB"
                                    Player.Position1 = "LB"
                                Case "FS", "SS", "S", "SAF", "RS"
                                    Player.Position1 = "S"
                                Case "FB", "HB", "RB", "TB"
                                    Player.Position1 = "RB"
                                Case "DT", "NT", "LDT", "RDT"
                                    Player.Position1 = "DT"
                                Case "DE", "LDE", "RDE"
                                    Player.Position1 = "DE"
                                Case "FL", "SE", "WR", "E"
                                    Player.Position1 = "WR"
                                Case "T", "OT", "ORT", "ROT", "OLT", "LOT"
                                    Player.Position1 = "T"
                                Case "G", "OG", "ORG", "ROG", "OLG", "LOG"
                                    Player.Position1 = "G"
                                Case "C", "OC", "LS"
                                    Player.Position1 = "C"
                                Case "LCB", "RCB", "CB"
                                    Player.Position1 = "CB"
                                ' A generic DB never replaces a more specific CB or S that is
                                ' already in Position1.
                                Case "DB"
                                    ' The empty Then branch is the keep case, so Position1 stays
                                    ' CB or S.
                                    If Player.Position1.Trim = "CB" Or Player.Position1.Trim = "S" Then
                                    Else : Player.Position1 = "DB"
                                    End If
                                ' "0" means the column is absent or blank, so the stored position
                                ' is kept.
                                Case "0"
                                Case Else
                                    ' Codes not in the lists are stored as read, upper-cased,
                                    ' unless TheStuff.Trim2 gives "0".
                                    If (TheStuff.Trim2(TempString(9))) <> "0" Then
                                        ' The stored code is upper-cased but not trimmed, unlike
                                        ' positionc, so any spaces around it in the CSV are kept.
                                        Player.Position1 = UCase(TempString(9))
                                    End If
                            End Select
                            ' End of First Position

                            ' Second Position
                            position2c = UCase(TempString(182)).Trim
                            ' Column 182 uses the same Case lists as column 9. The three
                            ' update-path blocks repeat these lists, so a code added to one is
                            ' handled by the others only if it is added there too.
                            Select Case position2c
                                Case "MLB", "LB", "OLB", "ILB", "RILB", "LILB", "ROLB", "LOLB", "LLB", "RLB"
                                    Player.Position2 = "LB"
                                Case "FS", "SS", "S", "SAF", "RS"
                                    Player.Position2 = "S"
                                Case "FB", "HB", "RB", "TB"
                                    Player.Position2 = "RB"
                                Case "DT", "NT", "LDT", "RDT"
                                    Player.Position2 = "DT"
                                Case "DE", "LDE", "RDE"
                                    Player.Position2 = "DE"
                                Case "FL", "SE", "WR", "E"
                                    Player.Position2 = "WR"
                                Case "T", "OT", "ORT", "ROT", "OLT", "LOT"
                                    Player.Position2 = "T"
                                Case "G", "OG", "ORG", "ROG", "OLG", "LOG"
                                    Player.Position2 = "G"
                                Case "C", "OC", "LS"
                                    Player.Position2 = "C"
                                Case "LCB", "RCB", "CB"
                                    Player.Position2 = "CB"
                                Case "DB"
                                    ' The test is on Position1, not Position2. A DB listed second
                                    ' is dropped when the primary position is already CB or S.
                                    If Player.Position1.Trim = "CB" Or Player.Position1.Trim = "S" Then
                                    Else : Player.Position2 = "DB"
                                    End If
                                ' A "0" leaves Position2 as stored. The later steps in this block
                                ' may still clear it or move it to SecondaryPosition.
                                Case "0"
                                Case Else
                                    If (TheStuff.Trim2(TempString(182))) <> "0" Then
                                        ' As with Position1, an unlisted code is stored
                                        ' upper-cased but untrimmed, unless TheStuff.Trim2 gives
                                        ' "0".
                                        Player.Position2 = UCase(TempString(182))
                                    End If
                            End Select
                            ' Third position
                            Dim position3c As String = UCase(TempString(185)).Trim
                            ' Column 185 uses the same lists, with WR placed after CB. Since no
                            ' code appears in two lists, the order of the cases does not change
                            ' the result.
                            Select Case position3c
                                Case "MLB", "LB", "OLB", "ILB", "RILB", "LILB", "ROLB", "LOLB", "LLB", "RLB"
                                    Player.Position3 = "LB"
                                Case "FS", "SS", "S", "SAF", "RS"
                                    Player.Position3 = "S"
                                Case "FB", "HB", "RB", "TB"
                                    Player.Position3 = "RB"
                                Case "DT", "NT", "LDT", "RDT"
                                    Player.Position3 = "DT"
                                Case "DE", "LDE", "RDE"
                                    Player.Position3 = "DE"
                                Case "T", "OT", "ORT", "ROT", "OLT", "LOT"
                                    Player.Position3 = "T"
                                Case "G", "OG", "ORG", "ROG", "OLG", "LOG"
                                    Player.Position3 = "G"
                                Case "C", "OC", "LS"
                                    Player.Position3 = "C"
                                Case "LCB", "RCB", "CB"
                                    Player.Position3 = "CB"
                                Case "FL", "SE", "WR", "E"
                                    Player.Position3 = "WR"
                                Case "DB"
                                    ' As with Position2, a DB third position is dropped when
                                    ' Position1 is already CB or S.
                                    If Player.Position1.Trim = "CB" Or Player.Position1.Trim = "S" Then
                                    Else : Player.Position3 = "DB"
                                    End If
                                ' A "0" keeps the stored Position3.
                                Case "0"
                                Case Else
                                    If (TheStuff.Trim2(TempString(185))) <> "0" Then
                                        Player.Position3 = UCase(TempString(185))
                                    End If
                            End Select

                            ' Secondary positions
                            If Player.Position1.Trim = "DE" Or Player.Position1.Trim = "DT" Or Player.Position1.Trim = "LB" Or Player.Position1.Trim = "S" Or Player.Position1.Trim = "CB" Or Player.Position1.Trim = "DB" Then
                                ' For a defensive Position1, an offensive-line code in Position2
                                ' becomes SecondaryPosition "OL" and Position2 is blanked.
                                ' Position3 is checked only when Position2 is not a line code, so
                                ' at most one slot is moved.
                                If Player.Position2.Trim = "OL" Or Player.Position2.Trim = "G" Or Player.Position2.Trim = "T" Or Player.Position2.Trim = "C" Then
                                    Player.SecondaryPosition = "OL"
                                    Player.Position2 = ""
                                ElseIf Player.Position3.Trim = "OL" Or Player.Position3.Trim = "G" Or Player.Position3.Trim = "T" Or Player.Position3.Trim = "C" Then
                                    Player.SecondaryPosition = "OL"
                                    Player.Position3 = ""
                                End If
                            End If
                            ' SecondaryPosition holds a single value. A skill position found here
                            ' replaces an "OL" set just above.
                            If Player.Position1.Trim = "DE" Or Player.Position1.Trim = "DT" Or Player.Position1.Trim = "LB" Or Player.Position1.Trim = "S" Or Player.Position1.Trim = "CB" Or Player.Position1.Trim = "DB" Then
                                ' This follows the same pattern for skill codes, but the secondary
                                ' position takes the code itself. For example, a DE with WR second
                                ' ends with SecondaryPosition "WR" and Position2 blank.
                                If Player.Position2.Trim = "QB" Or Player.Position2.Trim = "WR" Or Player.Position2.Trim = "TE" Or Player.Position2.Trim = "RB" Then
                                    Player.SecondaryPosition = Player.Position2
                                    Player.Position2 = ""
                                ElseIf Player.Position3.Trim = "QB" Or Player.Position3.Trim = "WR" Or Player.Position3.Trim = "TE" Or Player.Position3.Trim = "RB" Then
                                    Player.SecondaryPosition = Player.Position3
                                    Player.Position3 = ""
                                End If
                            End If
                            If (Player.Position1.Trim = "DE" Or Player.Position1.Trim = "DT" Or Player.Position1.Trim = "LB" Or Player.Position1.Trim = "S" Or Player.Position1.Trim = "CB" Or Player.Position1.Trim = "DB") AndAlso _
                                (Player.Position2.Trim = "DE" Or Player.Position2.Trim = "DT" Or Player.Position2.Trim = "LB" Or Player.Position2.Trim = "S" Or Player.Position2.Trim = "CB" Or Player.Position2.Trim = "DB") AndAlso _
                                (Player.Position3.Trim = "OL" Or Player.Position3.Trim = "G" Or Player.Position3.Trim = "T" Or Player.Position3.Trim = "C") Then
                                Player.SecondaryPosition = "OL"
                                Player.Position3 = ""
                            End If
                            ' A QB in Position2 always becomes the secondary position, whatever
                            ' Position1 is. It replaces anything set before.
                            If Player.Position2.Trim = "QB" Then
                                Player.SecondaryPosition = "QB"
                                Player.Position2 = ""
                            End If
                            ' K or P in Position2 moves to the secondary position, unless
                            ' Position1 is itself K or P. That way a kicker/punter pair stays as
                            ' two roster positions.
                            If Player.Position2.Trim = "P" Or Player.Position2.Trim = "K" Then
                                ' The empty Then keeps Position2 when Position1 is itself K or P.
                                If Player.Position1.Trim = "P" Or Player.Position1.Trim = "K" Then
                                Else
                                    Player.SecondaryPosition = Player.Position2
                                    Player.Position2 = ""
                                End If
                            End If

                            ' Position from the grading column
                            pffpos = TempString(209).Trim
                            ' FB and HB become RB, and ILB and OLB become LB, so the graded code
                            ' matches the roster codes. Other codes pass through trimmed but not
                            ' upper-cased.
                            If pffpos = "FB" Then pffpos = "RB"
                            If pffpos = "HB" Then pffpos = "RB"
                            If pffpos = "ILB" Then pffpos = "LB"
                            If pffpos = "OLB" Then pffpos = "LB"
                            ' A blank column, or a code already in Position1, skips this.
                            ' Otherwise the code goes into the first of Position1, Position2 and
                            ' Position3 that TheStuff.NullChar accepts, and the search stops at a
                            ' slot that already holds the code. Filled slots are not overwritten
                            ' here; the reorder by grade comes later.
                            If pffpos <> "" AndAlso Player.Position1.Trim <> pffpos.Trim Then
                                If TheStuff.NullChar(Player.Position1) Then
                                    Player.Position1 = pffpos.Trim
                                ElseIf Player.Position2.Trim <> pffpos.Trim Then
                                    If TheStuff.NullChar(Player.Position2) Then
                                        Player.Position2 = pffpos.Trim
                                    ElseIf Player.Position3.Trim <> pffpos.Trim AndAlso TheStuff.NullChar(Player.Position3) Then
                                        Player.Position3 = pffpos.Trim
                                    End If
                                End If
                            End If
                            ' Duplicates are removed in this order, so Position3 is compared
                            ' against Position1 first and then against Position2.
                            If Player.Position1.Trim = Player.Position2.Trim Then Player.Position2 = ""
                            ' Position1 is compared with Position3 after Position2 may already
                            ' have been blanked, so each slot is checked against the original
                            ' Position1.
                            If Player.Position1.Trim = Player.Position3.Trim Then Player.Position3 = ""
                            ' Two blank slots compare equal, so this can only blank a Position3
                            ' that duplicates a filled Position2. A filled Position3 is not moved
                            ' up into an empty Position2.
                            If Player.Position2.Trim = Player.Position3.Trim Then Player.Position3 = ""
                        End If

                        ' Experience
                        If TempString(181) = "0" Then GoTo Label166
                        exp = UCase(TempString(181))
                        Select Case exp
                            ' Rookie spellings become "0". Any other text, including "1" or "10",
                            ' is stored as read, without trimming or upper-casing.
                            Case "ROOK", "ROOKIE", "R"
                                Player.Experience = CStr(0)
                            Case Else
                                Player.Experience = TempString(181)
                        End Select
Label166:

                        ' if old (.dat) draft field is wrong with new csv, use new draft field
                        If TempString(180) = "" Or TempString(180).Trim = "0" Then GoTo Nofield
                        ' Numeric and ordinal forms of rounds 1 to 9 map to the bare digit. Any
                        ' other non-blank value, such as "10", stores "0".
                        draft = UCase(TempString(180).Trim)
                        If draft = "1" Or draft = "1ST" Then
                            Player.Draft = "1"
                        ElseIf draft = "2" Or draft = "2ND" Then
                            Player.Draft = "2"
                        ElseIf draft = "3" Or draft = "3RD" Then
                            Player.Draft = "3"
                        ElseIf draft = "4" Or draft = "4TH" Then
                            Player.Draft = "4"
                        ElseIf draft = "5" Or draft = "5TH" Then
                            Player.Draft = "5"
                        ElseIf draft = "6" Or draft = "6TH" Then
                            Player.Draft = "6"
                        ElseIf draft = "7" Or draft = "7TH" Then
                            Player.Draft = "7"
                        ElseIf draft = "8" Or draft = "8TH" Then
                            Player.Draft = "8"
                        ElseIf draft = "9" Or draft = "9TH" Then
                            Player.Draft = "9"
                        Else : Player.Draft = "0"
                        End If
' Visual Basic labels are not case-sensitive, so the GoTo Nofield above lands here.
NoField:

                        ' For matched players, each of these fields is overwritten only when its
                        ' column exists in the CSV.
                        If StatsFound(8) Then Player.Uniform = TempString(8)
                        ' Column 7 was already cut to four characters, so GeneralStats(3) and
                        ' DOBYear both get just the year, one as a number and one as text.
                        If StatsFound(7) Then Player.GeneralStats(3) = Val(TempString(7))
                        If StatsFound(7) Then Player.DOBYear = CStr(Val(TempString(7)))
                        ' Month and day pass through Val and back to text, so "03" is stored as
                        ' "3", and a blank field in a present column gives "0".
                        If StatsFound(183) Then Player.DOBMonth = CStr(Val(TempString(183)))
                        If StatsFound(184) Then Player.DOBDay = CStr(Val(TempString(184)))
                        ' Height and weight take Val of the column, so anything after the leading
                        ' number is dropped. For example, "6-2" gives 6.
                        If StatsFound(186) Then Player.Height = Val(TempString(186))
                        If StatsFound(187) Then Player.Weight = Val(TempString(187))
                        ' Salary is stored in thousands: 1250000 becomes "1250". Val stops at the
                        ' first comma, so the figure must be plain digits.
                        If StatsFound(188) Then Player.Salary1 = Int(Val(TempString(188)) \ 1000 + 0.5).ToString
                        ' With this box checked, counting stats are added to the stored totals.
                        ' Importing the same file twice therefore doubles them. Without the box,
                        ' every present column replaces the stored value.
                        If chkAddNewData.Checked = True Then
                            If StatsFound(120) Then Player.GeneralStats(4) = Player.GeneralStats(4) + Val(TempString(120))
                            ' Each summed slot adds Val of its column to what the record already
                            ' holds. For example, stored 200 and a row with 35 leave 235.
                            If StatsFound(20) Then Player.PassStats(1) = Player.PassStats(1) + Val(TempString(20))
                            If StatsFound(21) Then Player.PassStats(2) = Player.PassStats(2) + Val(TempString(21))
                            If StatsFound(22) Then Player.PassStats(3) = Player.PassStats(3) + Val(TempString(22))
                            If StatsFound(23) Then Player.PassStats(4) = Player.PassStats(4) + Val(TempString(23))
                            If StatsFound(24) Then Player.PassStats(5) = Player.PassStats(5) + Val(TempString(24))
                            If StatsFound(25) Then Player.PassStats(6) = Player.PassStats(6) + Val(TempString(25))
                            If StatsFound(26) Then Player.PassStats(7) = Player.PassStats(7) + Val(TempString(26))
                            ' This slot is replaced and rounded to the nearest whole number even
                            ' when adding, so 7.5 becomes 8. RushStats(3), RecStats(3),
                            ' DefStats(6), PuntStats(3), PuntRetStats(3) and KickRetStats(3) are
                            ' also replaced, not summed.
                            If StatsFound(27) Then Player.PassStats(8) = Int(Val(TempString(27)) + 0.5)
                            If StatsFound(28) Then Player.PassStats(9) = Player.PassStats(9) + Val(TempString(28))
                            If StatsFound(29) Then Player.PassStats(10) = Player.PassStats(10) + Val(TempString(29))
                            If StatsFound(10) Then Player.RushStats(1) = Player.RushStats(1) + Val(TempString(10))
                            If StatsFound(11) Then Player.RushStats(2) = Player.RushStats(2) + Val(TempString(11))
                            If StatsFound(12) Then Player.RushStats(3) = Val(TempString(12))
                            If StatsFound(13) Then Player.RushStats(4) = Player.RushStats(4) + Val(TempString(13))
                            If StatsFound(14) Then Player.RushStats(5) = Player.RushStats(5) + Val(TempString(14))
                            If StatsFound(15) Then Player.RushStats(6) = Player.RushStats(6) + Val(TempString(15))
                            If StatsFound(16) Then Player.RushStats(7) = Player.RushStats(7) + Val(TempString(16))
                            If StatsFound(17) Then Player.RushStats(8) = Player.RushStats(8) + Val(TempString(17))
                            If StatsFound(18) Then Player.RushStats(9) = Player.RushStats(9) + Val(TempString(18))
                            If StatsFound(40) Then Player.RecStats(1) = Player.RecStats(1) + Val(TempString(40))
                            If StatsFound(41) Then Player.RecStats(2) = Player.RecStats(2) + Val(TempString(41))
                            If StatsFound(42) Then Player.RecStats(3) = Val(TempString(42))
                            If StatsFound(43) Then Player.RecStats(4) = Player.RecStats(4) + Val(TempString(43))
                            If StatsFound(44) Then Player.RecStats(5) = Player.RecStats(5) + Val(TempString(44))
                            If StatsFound(45) Then Player.RecStats(6) = Player.RecStats(6) + Val(TempString(45))
                            If StatsFound(46) Then Player.RecStats(7) = Player.RecStats(7) + Val(TempString(46))
                            If StatsFound(47) Then Player.RecStats(8) = Player.RecStats(8) + Val(TempString(47))
                            If StatsFound(48) Then Player.RecStats(9) = Player.RecStats(9) + Val(TempString(48))
                            If StatsFound(100) Then Player.DefStats(1) = Player.DefStats(1) + Val(TempString(100))
                            If StatsFound(101) Then Player.DefStats(2) = Player.DefStats(2) + Val(TempString(101))
                            If StatsFound(102) Then Player.DefStats(3) = Player.DefStats(3) + Val(TempString(102))
                            If StatsFound(103) Then Player.DefStats(4) = Player.DefStats(4) + Val(TempString(103))
                            If StatsFound(104) Then Player.DefStats(5) = Player.DefStats(5) + Val(TempString(104))
                            If StatsFound(105) Then Player.DefStats(6) = Val(TempString(105))
                            If StatsFound(106) Then Player.DefStats(7) = Player.DefStats(7) + Val(TempString(106))
                            If StatsFound(107) Then Player.DefStats(8) = Player.DefStats(8) + Val(TempString(107))
                            If StatsFound(108) Then Player.DefStats(9) = Player.DefStats(9) + Val(TempString(108))
                            If StatsFound(109) Then Player.DefStats(10) = Player.DefStats(10) + Val(TempString(109))
                            ' DefStats(11) is also replaced rather than summed, with the same
                            ' round-half-up as PassStats(8), so 3.5 becomes 4.
                            If StatsFound(110) Then Player.DefStats(11) = Int(Val(TempString(110)) + 0.5)
                            If StatsFound(111) Then Player.DefStats(12) = Player.DefStats(12) + Val(TempString(111))
                            If StatsFound(112) Then Player.DefStats(13) = Player.DefStats(13) + Val(TempString(112))
                            If StatsFound(113) Then Player.DefStats(14) = Player.DefStats(14) + Val(TempString(113))
                            If StatsFound(114) Then Player.DefStats(15) = Player.DefStats(15) + Val(TempString(114))
                            If StatsFound(115) Then Player.DefStats(16) = Player.DefStats(16) + Val(TempString(115))
                            If StatsFound(116) Then Player.DefStats(17) = Player.DefStats(17) + Val(TempString(116))
                            If StatsFound(50) Then Player.PuntStats(1) = Player.PuntStats(1) + Val(TempString(50))
                            If StatsFound(51) Then Player.PuntStats(2) = Player.PuntStats(2) + Val(TempString(51))
                            If StatsFound(52) Then Player.PuntStats(3) = Val(TempString(52))
                            If StatsFound(54) Then Player.PuntStats(5) = Player.PuntStats(5) + Val(TempString(54))
                            If StatsFound(55) Then Player.PuntStats(6) = Player.PuntStats(6) + Val(TempString(55))
                            If StatsFound(56) Then Player.PuntStats(7) = Player.PuntStats(7) + Val(TempString(56))
                            If StatsFound(57) Then Player.PuntStats(8) = Player.PuntStats(8) + Val(TempString(57))
                            ' Only when the slot is still zero does it take column 50 times column
                            ' 58. For example, 10 and 42.5 give 425.
                            If Player.PuntStats(2) = 0 Then Player.PuntStats(2) = Player.PuntStats(2) + Val(TempString(50)) * Val(TempString(58))
                            If StatsFound(59) Then Player.PuntStats(9) = Player.PuntStats(9) + Val(TempString(59))
                            ' Column 53 goes to PuntStats(10) on the update path, and PuntStats(4)
                            ' is not written here.
                            If StatsFound(53) Then Player.PuntStats(10) = Player.PuntStats(10) + Val(TempString(53))
                            If StatsFound(60) Then Player.KickStats(1) = Player.KickStats(1) + Val(TempString(60))
                            If StatsFound(61) Then Player.KickStats(2) = Player.KickStats(2) + Val(TempString(61))
                            ' This one keeps the larger of the stored value and the CSV value.
                            If StatsFound(62) And Val(TempString(62)) > Player.KickStats(3) Then Player.KickStats(3) = Val(TempString(62))
                            If StatsFound(63) Then Player.KickStats(4) = Player.KickStats(4) + Val(TempString(63))
                            If StatsFound(64) Then Player.KickStats(5) = Player.KickStats(5) + Val(TempString(64))
                            If StatsFound(65) Then Player.KickStats(6) = Player.KickStats(6) + Val(TempString(65))
                            If StatsFound(66) Then Player.KickStats(7) = Player.KickStats(7) + Val(TempString(66))
                            If StatsFound(67) Then Player.KickStats(8) = Player.KickStats(8) + Val(TempString(67))
                            If StatsFound(68) Then Player.KickStats(9) = Player.KickStats(9) + Val(TempString(68))
                            If StatsFound(69) Then Player.KickStats(10) = Player.KickStats(10) + Val(TempString(69))
                            If StatsFound(70) Then Player.KickStats(11) = Player.KickStats(11) + Val(TempString(70))
                            If StatsFound(71) Then Player.KickStats(12) = Player.KickStats(12) + Val(TempString(71))
                            If StatsFound(72) Then Player.KickStats(13) = Player.KickStats(13) + Val(TempString(72))
                            If StatsFound(73) Then Player.KickStats(14) = Player.KickStats(14) + Val(TempString(73))
                            If StatsFound(74) Then Player.KickStats(15) = Player.KickStats(15) + Val(TempString(74))
                            If StatsFound(75) Then Player.KickStats(16) = Player.KickStats(16) + Val(TempString(75))
                            ' This adds the product of columns 76 and 75, not column 76 alone. For
                            ' example, 4 and 30 add 120.
                            If StatsFound(76) Then Player.KickStats(17) = Player.KickStats(17) + Val(TempString(76)) * Val(TempString(75))
                            If StatsFound(77) Then Player.KickStats(18) = Player.KickStats(18) + Val(TempString(77))
                            If StatsFound(78) Then Player.KickStats(19) = Player.KickStats(19) + Val(TempString(78))
                            If StatsFound(79) Then Player.KickStats(20) = Player.KickStats(20) + Val(TempString(79))
                            If StatsFound(80) Then Player.PuntRetStats(1) = Player.PuntRetStats(1) + Val(TempString(80))
                            If StatsFound(81) Then Player.PuntRetStats(2) = Player.PuntRetStats(2) + Val(TempString(81))
                            If StatsFound(82) Then Player.PuntRetStats(3) = Val(TempString(82))
                            If StatsFound(83) Then Player.PuntRetStats(4) = Player.PuntRetStats(4) + Val(TempString(83))
                            If StatsFound(84) Then Player.PuntRetStats(5) = Player.PuntRetStats(5) + Val(TempString(84))
                            ' When column 81 is absent and column 85 reads exactly -1, column 80
                            ' times -1 is added. For example, 12 in column 80 subtracts 12 from
                            ' PuntRetStats(2). Column 85's "0" preset fails the test, so nothing
                            ' happens when that column is absent.
                            If StatsFound(81) = 0 And Val(TempString(85)) = -1 Then Player.PuntRetStats(2) = Player.PuntRetStats(2) + Val(TempString(80)) * Val(TempString(85))
                            If StatsFound(90) Then Player.KickRetStats(1) = Player.KickRetStats(1) + Val(TempString(90))
                            If StatsFound(91) Then Player.KickRetStats(2) = Player.KickRetStats(2) + Val(TempString(91))
                            If StatsFound(92) Then Player.KickRetStats(3) = Val(TempString(92))
                            If StatsFound(93) Then Player.KickRetStats(4) = Player.KickRetStats(4) + Val(TempString(93))
                            ' Kick returns follow the same rule, using columns 90, 91 and 94.
                            If StatsFound(91) = 0 And Val(TempString(94)) = -1 Then Player.KickRetStats(2) = Player.KickRetStats(2) + Val(TempString(90)) * Val(TempString(94))
                        Else
                            ' In replace mode each present column overwrites its slot. A stat
                            ' absent from this CSV keeps whatever the record already held.
                            If StatsFound(120) Then Player.GeneralStats(4) = Val(TempString(120))
                            If StatsFound(20) Then Player.PassStats(1) = Val(TempString(20))
                            If StatsFound(21) Then Player.PassStats(2) = Val(TempString(21))
                            If StatsFound(22) Then Player.PassStats(3) = Val(TempString(22))
                            If StatsFound(23) Then Player.PassStats(4) = Val(TempString(23))
                            If StatsFound(24) Then Player.PassStats(5) = Val(TempString(24))
                            If StatsFound(25) Then Player.PassStats(6) = Val(TempString(25))
                            If StatsFound(26) Then Player.PassStats(7) = Val(TempString(26))
                            If StatsFound(27) Then Player.PassStats(8) = Int(Val(TempString(27)) + 0.5)
                            If StatsFound(28) Then Player.PassStats(9) = Val(TempString(28))
                            If StatsFound(29) Then Player.PassStats(10) = Val(TempString(29))
                            If StatsFound(10) Then Player.RushStats(1) = Val(TempString(10))
                            If StatsFound(11) Then Player.RushStats(2) = Val(TempString(11))
                            If StatsFound(12) Then Player.RushStats(3) = Val(TempString(12))
                            If StatsFound(13) Then Player.RushStats(4) = Val(TempString(13))
                            If StatsFound(14) Then Player.RushStats(5) = Val(TempString(14))
                            If StatsFound(15) Then Player.RushStats(6) = Val(TempString(15))
                            If StatsFound(16) Then Player.RushStats(7) = Val(TempString(16))
                            If StatsFound(17) Then Player.RushStats(8) = Val(TempString(17))
                            If StatsFound(18) Then Player.RushStats(9) = Val(TempString(18))
                            If StatsFound(40) Then Player.RecStats(1) = Val(TempString(40))
                            If StatsFound(41) Then Player.RecStats(2) = Val(TempString(41))
                            If StatsFound(42) Then Player.RecStats(3) = Val(TempString(42))
                            If StatsFound(43) Then Player.RecStats(4) = Val(TempString(43))
                            If StatsFound(44) Then Player.RecStats(5) = Val(TempString(44))
                            If StatsFound(45) Then Player.RecStats(6) = Val(TempString(45))
                            If StatsFound(46) Then Player.RecStats(7) = Val(TempString(46))
                            If StatsFound(47) Then Player.RecStats(8) = Val(TempString(47))
                            If StatsFound(48) Then Player.RecStats(9) = Val(TempString(48))
                            If StatsFound(100) Then Player.DefStats(1) = Val(TempString(100))
                            If StatsFound(101) Then Player.DefStats(2) = Val(TempString(101))
                            If StatsFound(102) Then Player.DefStats(3) = Val(TempString(102))
                            If StatsFound(103) Then Player.DefStats(4) = Val(TempString(103))
                            If StatsFound(104) Then Player.DefStats(5) = Val(TempString(104))
                            If StatsFound(105) Then Player.DefStats(6) = Val(TempString(105))
                            If StatsFound(106) Then Player.DefStats(7) = Val(TempString(106))
                            If StatsFound(107) Then Player.DefStats(8) = Val(TempString(107))
                            If StatsFound(108) Then Player.DefStats(9) = Val(TempString(108))
                            If StatsFound(109) Then Player.DefStats(10) = Val(TempString(109))
                            If StatsFound(110) Then Player.DefStats(11) = Int(Val(TempString(110)) + 0.5)
                            If StatsFound(111) Then Player.DefStats(12) = Val(TempString(111))
                            If StatsFound(112) Then Player.DefStats(13) = Val(TempString(112))
                            If StatsFound(113) Then Player.DefStats(14) = Val(TempString(113))
                            If StatsFound(114) Then Player.DefStats(15) = Val(TempString(114))
                            If StatsFound(115) Then Player.DefStats(16) = Val(TempString(115))
                            If StatsFound(116) Then Player.DefStats(17) = Val(TempString(116))
                            If StatsFound(50) Then Player.PuntStats(1) = Val(TempString(50))
                            If StatsFound(51) Then Player.PuntStats(2) = Val(TempString(51))
                            If StatsFound(52) Then Player.PuntStats(3) = Val(TempString(52))
                            If StatsFound(54) Then Player.PuntStats(5) = Val(TempString(54))
                            If StatsFound(55) Then Player.PuntStats(6) = Val(TempString(55))
                            If StatsFound(56) Then Player.PuntStats(7) = Val(TempString(56))
                            If StatsFound(57) Then Player.PuntStats(8) = Val(TempString(57))
                            ' The slot starts at zero when this runs, so replacing here gives the
                            ' same result as the add branch's sum.
                            If Player.PuntStats(2) = 0 Then Player.PuntStats(2) = Val(TempString(50)) * Val(TempString(58))
                            If StatsFound(59) Then Player.PuntStats(9) = Val(TempString(59))
                            If StatsFound(53) Then Player.PuntStats(10) = Val(TempString(53))
                            If StatsFound(60) Then Player.KickStats(1) = Val(TempString(60))
                            If StatsFound(61) Then Player.KickStats(2) = Val(TempString(61))
                            ' KickStats(3) keeps the larger value in this branch too, so replace
                            ' mode cannot lower it.
                            If StatsFound(62) And Val(TempString(62)) > Player.KickStats(3) Then Player.KickStats(3) = Val(TempString(62))
                            If StatsFound(63) Then Player.KickStats(4) = Val(TempString(63))
                            If StatsFound(64) Then Player.KickStats(5) = Val(TempString(64))
                            If StatsFound(65) Then Player.KickStats(6) = Val(TempString(65))
                            If StatsFound(66) Then Player.KickStats(7) = Val(TempString(66))
                            If StatsFound(67) Then Player.KickStats(8) = Val(TempString(67))
                            If StatsFound(68) Then Player.KickStats(9) = Val(TempString(68))
                            If StatsFound(69) Then Player.KickStats(10) = Val(TempString(69))
                            If StatsFound(70) Then Player.KickStats(11) = Val(TempString(70))
                            If StatsFound(71) Then Player.KickStats(12) = Val(TempString(71))
                            If StatsFound(72) Then Player.KickStats(13) = Val(TempString(72))
                            If StatsFound(73) Then Player.KickStats(14) = Val(TempString(73))
                            If StatsFound(74) Then Player.KickStats(15) = Val(TempString(74))
                            If StatsFound(75) Then Player.KickStats(16) = Val(TempString(75))
                            ' KickStats(17) also gets the product of columns 76 and 75 here,
                            ' replacing the stored figure.
                            If StatsFound(76) Then Player.KickStats(17) = Val(TempString(76)) * Val(TempString(75))
                            If StatsFound(77) Then Player.KickStats(18) = Val(TempString(77))
                            If StatsFound(78) Then Player.KickStats(19) = Val(TempString(78))
                            If StatsFound(79) Then Player.KickStats(20) = Val(TempString(79))
                            If StatsFound(80) Then Player.PuntRetStats(1) = Val(TempString(80))
                            If StatsFound(81) Then Player.PuntRetStats(2) = Val(TempString(81))
                            If StatsFound(82) Then Player.PuntRetStats(3) = Val(TempString(82))
                            If StatsFound(83) Then Player.PuntRetStats(4) = Val(TempString(83))
                            If StatsFound(84) Then Player.PuntRetStats(5) = Val(TempString(84))
                            ' With column 81 absent and column 85 at -1, the slot is set to column
                            ' 80 times -1. For example, 12 in column 80 gives -12, where the add
                            ' branch would subtract 12 from the stored value.
                            If StatsFound(81) = 0 And Val(TempString(85)) = -1 Then Player.PuntRetStats(2) = Val(TempString(80)) * Val(TempString(85))
                            If StatsFound(90) Then Player.KickRetStats(1) = Val(TempString(90))
                            If StatsFound(91) Then Player.KickRetStats(2) = Val(TempString(91))
                            If StatsFound(92) Then Player.KickRetStats(3) = Val(TempString(92))
                            If StatsFound(93) Then Player.KickRetStats(4) = Val(TempString(93))
                            If StatsFound(91) = 0 And Val(TempString(94)) = -1 Then Player.KickRetStats(2) = Val(TempString(90)) * Val(TempString(94))
                        End If
                        ' This uses the raw code from column 209, not the normalized pffpos. FB
                        ' and HB therefore still reach separate slots. An unlisted code stores no
                        ' grade. Slots 8 and 9 are not written here.
                        statusc = TempString(209).Trim
                        Select Case statusc
                            ' Blank and "0" mean there is no graded position, so the column 190
                            ' grade goes into no PFFStats2 slot.
                            Case ""
                            Case "0"
                            Case "QB"
                                Player.PFFStats2(0) = Val(TempString(190))
                            Case "WR"
                                Player.PFFStats2(1) = Val(TempString(190))
                            Case "TE"
                                Player.PFFStats2(2) = Val(TempString(190))
                            ' HB and RB share slot 3, while FB keeps its own slot 4.
                            Case "HB", "RB"
                                Player.PFFStats2(3) = Val(TempString(190))
                            Case "FB"
                                Player.PFFStats2(4) = Val(TempString(190))
                            Case "T"
                                Player.PFFStats2(5) = Val(TempString(190))
                            Case "G"
                                Player.PFFStats2(6) = Val(TempString(190))
                            Case "C"
                                Player.PFFStats2(7) = Val(TempString(190))
                            Case "DE"
                                Player.PFFStats2(10) = Val(TempString(190))
                            Case "DT"
                                Player.PFFStats2(11) = Val(TempString(190))
                            ' OLB and generic LB share slot 12, and ILB has slot 13.
                            Case "OLB", "LB"
                                Player.PFFStats2(12) = Val(TempString(190))
                            Case "ILB"
                                Player.PFFStats2(13) = Val(TempString(190))
                            Case "CB"
                                Player.PFFStats2(14) = Val(TempString(190))
                            Case "S"
                                Player.PFFStats2(15) = Val(TempString(190))
                        End Select
                        ' Columns 210 to 215 go into PFFStats2(16) to PFFStats2(21), since 194 +
                        ' 16 = 210.
                        For ra = 16 To 21
                            ' These six grades are always replaced, whatever chkAddNewData says,
                            ' and only when their column is present.
                            If StatsFound(194 + ra) Then Player.PFFStats2(ra) = Val(TempString(194 + ra))
                        Next
                        ' Columns 190 to 208 go into PFFStats(1) to PFFStats(19). Column 209 is
                        ' left out because it holds the graded position, not a grade.
                        For ra = 0 To 18
                            If StatsFound(190 + ra) Then
                                ' The grade in column 190 is compared with the stored PFFStats(1)
                                ' before ra = 0 overwrites it. When the new grade is higher, the
                                ' graded position is moved into Position1.
                                If Val(TempString(190)) > Player.PFFStats(1) Then
                                    ' Change positions
                                    dstr = TempString(209).Trim
                                    ' Running this inside the ra loop does no harm. Once the
                                    ' graded position sits in Position1, this first branch matches
                                    ' and the later passes change nothing.
                                    If dstr = Player.Position1.Trim Then
                                    ElseIf dstr = Player.Position2.Trim Then
                                        ' Position1 and Position2 trade places. h2 holds the old
                                        ' Position1 trimmed, so Position2 receives it without
                                        ' padding. For example, QB, WR, blank graded as WR becomes
                                        ' WR, QB, blank.
                                        h2 = Player.Position1.Trim
                                        Player.Position1 = Player.Position2
                                        Player.Position2 = h2
                                    ElseIf dstr = Player.Position3.Trim Then
                                        ' Position3 moves up to Position1 and the other two shift
                                        ' down one, so P1, P2, P3 becomes P3, P1, P2.
                                        h2 = Player.Position1.Trim
                                        Player.Position1 = Player.Position3
                                        Player.Position3 = Player.Position2
                                        Player.Position2 = h2
                                    End If
                                End If

                                ' The slot written is ra + 1, so column 190 + ra lands in
                                ' PFFStats(ra + 1). For example, ra = 0 writes column 190 to
                                ' PFFStats(1).
                                Select Case ra
                                    ' These grade slots are stored times ten, so 7.5 is kept as
                                    ' 75. Every other slot is stored as read.
                                    Case 1, 2, 3, 12, 13, 14
                                        ' In add mode the scaled grade is summed. For example,
                                        ' stored 70 and a row of 6.5 give 135.
                                        If chkAddNewData.Checked = True Then
                                            Player.PFFStats(ra + 1) = Player.PFFStats(ra + 1) + Val(TempString(190 + ra)) * 10
                                        Else
                                            ' In replace mode, a grade of 6.5 stores 65.
                                            Player.PFFStats(ra + 1) = Val(TempString(190 + ra)) * 10

                                        End If
                                    Case Else
                                        ' Unscaled slots follow the same add-or-replace rule as
                                        ' the scaled ones.
                                        If chkAddNewData.Checked = True Then
                                            Player.PFFStats(ra + 1) = Player.PFFStats(ra + 1) + Val(TempString(190 + ra))
                                        Else
                                            Player.PFFStats(ra + 1) = Val(TempString(190 + ra))
                                        End If
                                End Select
                            End If
                        Next 'ra
                        ' The version tag is written on every update.
                        Player.Version = "4SSV5.2"
                        ' The record goes back to the number it was read from, so the file keeps
                        ' its order and record count.
                        FilePut(PlayerNum, Player, b)
                        ' The scan stops at the first matching record. If a player appears twice
                        ' in the database, only the earlier record is updated. No record after the
                        ' match receives this row's team figures.
                        Exit For
                    End If

                    ' This is player team data, not org team data
                    If TeamStatsFound Then
                        ' Each record reached before a match, or every record when none matches,
                        ' is read again here. A record whose team equals the row's team, both
                        ' trimmed and upper-cased, gets the team columns copied in and is written
                        ' back. The matching record itself leaves the scan before this block, so
                        ' its own row gives it no team figures.
                        FileGet(PlayerNum, Player, b)
                        If UCase(Player.NFLTeam.Trim) = UCase(TempString(3).Trim) Then
                            ' TeamStats slots do not follow column order. For example, column 143
                            ' goes to slot 3 and column 140 to slot 25, so each pairing must be
                            ' kept exactly as written.
                            If StatsFound(130) Then Player.TeamStats(1) = Val(TempString(130))
                            If StatsFound(131) Then Player.TeamStats(2) = Val(TempString(131))
                            If StatsFound(143) Then Player.TeamStats(3) = Val(TempString(143))
                            If StatsFound(132) Then Player.TeamStats(4) = Val(TempString(132))
                            If StatsFound(135) Then Player.TeamStats(5) = Val(TempString(135))
                            If StatsFound(136) Then Player.TeamStats(6) = Val(TempString(136))
                            If StatsFound(137) Then Player.TeamStats(7) = Val(TempString(137))
                            If StatsFound(138) Then Player.TeamStats(8) = Val(TempString(138))
                            If StatsFound(142) Then Player.TeamStats(9) = Val(TempString(142))
                            If StatsFound(140) Then Player.TeamStats(25) = Val(TempString(140))
                            ' TeamStats slot 0 is used, filled from column 129.
                            If StatsFound(129) Then Player.TeamStats(0) = Val(TempString(129))
                            If StatsFound(144) Then Player.TeamStats(20) = Val(TempString(144))
                            If StatsFound(145) Then Player.TeamStats(10) = Val(TempString(145))
                            If StatsFound(146) Then Player.TeamStats(21) = Val(TempString(146))
                            If StatsFound(147) Then Player.TeamStats(22) = Val(TempString(147))
                            If StatsFound(148) Then Player.TeamStats(24) = Val(TempString(148))
                            If StatsFound(149) Then Player.TeamStats(23) = Val(TempString(149))
                            If StatsFound(150) Then Player.TeamStats(11) = Val(TempString(150))
                            If StatsFound(151) Then Player.TeamStats(12) = Val(TempString(151))
                            If StatsFound(163) Then Player.TeamStats(13) = Val(TempString(163))
                            If StatsFound(152) Then Player.TeamStats(14) = Val(TempString(152))
                            If StatsFound(155) Then Player.TeamStats(15) = Val(TempString(155))
                            If StatsFound(156) Then Player.TeamStats(16) = Val(TempString(156))
                            If StatsFound(157) Then Player.TeamStats(17) = Val(TempString(157))
                            If StatsFound(158) Then Player.TeamStats(18) = Val(TempString(158))
                            If StatsFound(162) Then Player.TeamStats(19) = Val(TempString(162))
                            If StatsFound(160) Then Player.TeamStats(27) = Val(TempString(160))
                            If StatsFound(164) Then Player.TeamStats(26) = Val(TempString(164))
                            ' Columns 170 to 173 go to LeagueStats 15 to 18, with 171 and 172
                            ' crossed: 171 goes to slot 17 and 172 to slot 16.
                            If StatsFound(170) Then Player.LeagueStats(15) = Val(TempString(170))
                            If StatsFound(171) Then Player.LeagueStats(17) = Val(TempString(171))
                            If StatsFound(172) Then Player.LeagueStats(16) = Val(TempString(172))
                            If StatsFound(173) Then Player.LeagueStats(18) = Val(TempString(173))
                            ' These slots are replaced, not added, so a later row for the same
                            ' team overwrites them in every record it reaches.
                            FilePut(PlayerNum, Player, b)
                        End If
                    End If
                Next b

                ' The new record is read back and written at PlayerLastRecord after
                ' CreateNewPlayer runs.
                If found = False And chkAddNewPlayers.Checked = True Then
                    CreateNewPlayer()
                    FileGet(PlayerNum, Player, PlayerLastRecord)
                    Player.StatsRead = Player.StatsRead + 1
                    Player.LastName = Capitalize(TempString(1), 1)
                    Player.FirstName = Capitalize(TempString(2), 1)
                    ' The nickname starts out as the first name.
                    Player.Nickname = Capitalize(TempString(2), 1)
                    ' Neither ID is upper-cased here, unlike the update path, which stores column
                    ' 189 upper-cased. When column 189 is absent, RetroID2018 becomes "0".
                    Player.RetroID = TempString(0)
                    Player.RetroID2018 = TempString(189)
                    ' Age is the raw text of column 6, and "0" when that column is absent.
                    Player.Age = TempString(6)
                    Player.Uniform = TempString(8)
                    ' This applies the same four-character cut as the update path before the year
                    ' is used for age.
                    If Len(TempString(7)) > 4 Then TempString(7) = Mid(TempString(7), 1, 4)
                    ' When a birth year column exists it overrides the age from column 6. This
                    ' differs from the update path, which uses it only when no age is stored.
                    If StatsFound(7) > 0 Then Player.Age = CStr(Val(txtSeason.Text) - Val(TempString(7)))
                    ' Positions are mapped only with chkPosition checked. Otherwise Position1 to
                    ' Position3 keep whatever the record held after CreateNewPlayer.
                    If chkPosition.Checked = True Then
                        ' Codes are not trimmed here, unlike the update path. A padded code falls
                        ' to Case Else and is stored exactly as read. DE and CB are not listed, so
                        ' they are stored as themselves.
                        position2c = UCase(TempString(9))
                        ' These lists are shorter than the update path's. LT and RT appear here
                        ' but not in the update path's T list, and a bare T or G falls to Case
                        ' Else, which stores the same code anyway.
                        Select Case position2c
                            Case "MLB", "LB", "OLB", "ILB"
                                Player.Position1 = "LB"
                            Case "FS", "SS", "S"
                                Player.Position1 = "S"
                            Case "FB", "HB", "RB", "TB"
                                Player.Position1 = "RB"
                            Case "DT", "NT"
                                Player.Position1 = "DT"
                            Case "FL", "SE", "WR", "E"
                                Player.Position1 = "WR"
                            Case "C", "LS", "OC"
                                Player.Position1 = "C"
                            Case "OT", "LT", "RT", "ORT", "OLT", "LOT", "ROT"
                                Player.Position1 = "T"
                            Case "OG", "LG", "RG", "ORG", "OLG", "ROG", "LOG"
                                Player.Position1 = "G"
                            Case "0"
                            Case Else
                                Player.Position1 = UCase(TempString(9))
                        End Select
                        position2c1 = UCase(TempString(182))
                        Select Case position2c1
                            ' This list adds LLIB and RLIB and leaves out ROLB, LOLB, LLB and RLB,
                            ' which are therefore stored as read.
                            Case "MLB", "LB", "OLB", "ILB", "LILB", "RILB", "LLIB", "RLIB"
                                Player.Position2 = "LB"
                            ' LS is listed under both S and C here. Select Case takes the first
                            ' matching Case, so LS becomes S in Position2 but C in Position1 and
                            ' Position3.
                            Case "FS", "SS", "S", "LS", "RS", "WS"
                                Player.Position2 = "S"
                            Case "FB", "HB", "RB", "TB"
                                Player.Position2 = "RB"
                            ' MG maps to DT only for Position2.
                            Case "DT", "NT", "MG"
                                Player.Position2 = "DT"
                            Case "FL", "SE", "WR", "E"
                                Player.Position2 = "WR"
                            Case "C", "LS", "OC"
                                Player.Position2 = "C"
                            Case "OT", "LT", "RT", "ORT", "OLT", "LOT", "ROT"
                                Player.Position2 = "T"
                            Case "OG", "LG", "RG", "ORG", "OLG", "ROG", "LOG"
                                Player.Position2 = "G"
                            Case "0"
                            Case Else
                                Player.Position2 = UCase(TempString(182))
                        End Select
                        ' Position3 uses the same short lists as Position1 and also skips
                        ' trimming.
                        position3c0 = UCase(TempString(185))
                        Select Case position3c0
                            Case "MLB", "LB", "OLB", "ILB"
                                Player.Position3 = "LB"
                            Case "FS", "SS", "S"
                                Player.Position3 = "S"
                            Case "FB", "HB", "RB", "TB"
                                Player.Position3 = "RB"
                            Case "DT", "NT"
                                Player.Position3 = "DT"
                            Case "FL", "SE", "WR", "E"
                                Player.Position3 = "WR"
                            Case "C", "LS", "OC"
                                Player.Position3 = "C"
                            Case "OT", "LT", "RT", "ORT", "OLT", "LOT", "ROT"
                                Player.Position3 = "T"
                            Case "OG", "LG", "RG", "ORG", "OLG", "ROG", "LOG"
                                Player.Position3 = "G"
                            Case "0"
                            Case Else
                                Player.Position3 = UCase(TempString(185))
                        End Select

                        ' Secondary positions
                        If Player.Position1.Trim = "DE" Or Player.Position1.Trim = "DT" Or Player.Position1.Trim = "LB" Or Player.Position1.Trim = "S" Or Player.Position1.Trim = "CB" Or Player.Position1.Trim = "DB" Then
                            ' These secondary-position steps repeat the update path's. The
                            ' graded-position fill from column 209 is not run here, so a new
                            ' player's slots come only from columns 9, 182 and 185.
                            If Player.Position2.Trim = "OL" Or Player.Position2.Trim = "G" Or Player.Position2.Trim = "T" Or Player.Position2.Trim = "C" Then
                                Player.SecondaryPosition = "OL"
                                Player.Position2 = ""
                            ElseIf Player.Position3.Trim = "OL" Or Player.Position3.Trim = "G" Or Player.Position3.Trim = "T" Or Player.Position3.Trim = "C" Then
                                Player.SecondaryPosition = "OL"
                                Player.Position3 = ""
                            End If
                        End If
                        If Player.Position1.Trim = "DE" Or Player.Position1.Trim = "DT" Or Player.Position1.Trim = "LB" Or Player.Position1.Trim = "S" Or Player.Position1.Trim = "CB" Or Player.Position1.Trim = "DB" Then
                            If Player.Position2.Trim = "QB" Or Player.Position2.Trim = "WR" Or Player.Position2.Trim = "TE" Or Player.Position2.Trim = "RB" Then
                                Player.SecondaryPosition = Player.Position2
                                Player.Position2 = ""
                            ElseIf Player.Position3.Trim = "QB" Or Player.Position3.Trim = "WR" Or Player.Position3.Trim = "TE" Or Player.Position3.Trim = "RB" Then
                                Player.SecondaryPosition = Player.Position3
                                Player.Position3 = ""
                            End If
                        End If
                        If Player.Position2.Trim = "QB" Then
                            Player.SecondaryPosition = "QB"
                            Player.Position2 = ""
                        End If
                        If Player.Position2.Trim = "P" Or Player.Position2.Trim = "K" Then
                            If Player.Position1.Trim = "P" Or Player.Position1.Trim = "K" Then
                            Else
                                Player.SecondaryPosition = Player.Position2
                                Player.Position2 = ""
                            End If
                        End If
                        ' These compare untrimmed values, unlike the update path, so "WR" and "WR
                        ' " count as different and both stay.
                        If Player.Position1 = Player.Position2 Then Player.Position2 = ""
                        If Player.Position1 = Player.Position3 Then Player.Position3 = ""
                        If Player.Position2 = Player.Position3 Then Player.Position3 = ""
                    End If

                    ' Experience
                    If TempString(181) = "0" Then GoTo Label168

                    ' Experience follows the same rookie mapping as the update path.
                    exp = UCase(TempString(181))
                    Select Case exp
                        Case "ROOK", "ROOKIE", "R"
                            Player.Experience = CStr(0)
                        Case Else
                            Player.Experience = TempString(181)
                    End Select
' The experience set above may be replaced by column 151 below, the same column the team block
' copies into TeamStats(12).
Label168:

                    ' New players take every field whether its column exists or not. Absent
                    ' columns give 0 through the "0" preset.
                    Player.GeneralStats(1) = Val(TempString(4))
                    ' The column 4 and column 5 figures are stored here without the team-switch
                    ' test used on the update path.
                    Player.GeneralStats(2) = Val(TempString(5))
                    ' When column 151 exists, it replaces the experience set above.
                    If StatsFound(151) > 0 Then Player.Experience = TempString(151)

                    ' There is no "0" test here, unlike the update path, so the team always comes
                    ' from column 3.
                    Player.NFLTeam = Capitalize(TempString(3), 2)
                    ' Fields are joined without separators in this list line.
                    h = h & Player.LastName & Player.FirstName & Player.Position1 & Player.NFLTeam & "  added to database" & vbCrLf
                    ' Injury is computed even when the column 4 figure is zero, where the update
                    ' path keeps the old rating.
                    Player.Injury = InjuryRating(Player.GeneralStats(1))
                    ' Column 7 is already at most four characters, so this repeat leaves it
                    ' unchanged.
                    If Len(TempString(7)) > 4 Then TempString(7) = Mid(TempString(7), 1, 4)
                    Player.GeneralStats(3) = Val(TempString(7))
                    Player.DOBYear = CStr(Val(TempString(7)))
                    ' Month and day are read without StatsFound checks, so an absent column gives
                    ' "0".
                    Player.DOBMonth = CStr(Val(TempString(183)))
                    Player.DOBDay = CStr(Val(TempString(184)))
                    ' Height and weight also skip the StatsFound checks, and an absent column
                    ' stores 0.
                    Player.Height = Val(TempString(186))
                    Player.Weight = Val(TempString(187))
                    ' This runs only for a positive amount. Integer division truncates, so 1250999
                    ' becomes "1250".
                    If Val(TempString(188)) > 0 Then Player.Salary1 = Val(CLng(TempString(188)) \ 1000).ToString
                    ' On this path only PassStats(1) to (9), RushStats(1) to (6), RecStats(1) to
                    ' (5) and DefStats(1) to (12) are filled. Higher slots keep whatever the
                    ' record held after CreateNewPlayer.
                    Player.GeneralStats(4) = Val(TempString(120))
                    Player.PassStats(1) = Val(TempString(20))
                    Player.PassStats(2) = Val(TempString(21))
                    Player.PassStats(3) = Val(TempString(22))
                    Player.PassStats(4) = Val(TempString(23))
                    Player.PassStats(5) = Val(TempString(24))
                    Player.PassStats(6) = Val(TempString(25))
                    Player.PassStats(7) = Val(TempString(26))
                    ' PassStats(8) takes Val directly here, without the Int(x + 0.5) step the
                    ' update path uses.
                    Player.PassStats(8) = Val(TempString(27))
                    Player.PassStats(9) = Val(TempString(28))
                    Player.RushStats(1) = Val(TempString(10))
                    Player.RushStats(2) = Val(TempString(11))
                    Player.RushStats(3) = Val(TempString(12))
                    Player.RushStats(4) = Val(TempString(13))
                    Player.RushStats(5) = Val(TempString(14))
                    Player.RushStats(6) = Val(TempString(15))
                    Player.RecStats(1) = Val(TempString(40))
                    Player.RecStats(2) = Val(TempString(41))
                    Player.RecStats(3) = Val(TempString(42))
                    Player.RecStats(4) = Val(TempString(43))
                    Player.RecStats(5) = Val(TempString(44))
                    Player.DefStats(1) = Val(TempString(100))
                    Player.DefStats(2) = Val(TempString(101))
                    Player.DefStats(3) = Val(TempString(102))
                    Player.DefStats(4) = Val(TempString(103))
                    Player.DefStats(5) = Val(TempString(104))
                    Player.DefStats(6) = Val(TempString(105))
                    Player.DefStats(7) = Val(TempString(106))
                    Player.DefStats(8) = Val(TempString(107))
                    Player.DefStats(9) = Val(TempString(108))
                    Player.DefStats(10) = Val(TempString(109))
                    ' DefStats(11) is likewise stored without the round-half-up step.
                    Player.DefStats(11) = Val(TempString(110))
                    Player.DefStats(12) = Val(TempString(111))
                    Player.PuntStats(1) = Val(TempString(50))
                    Player.PuntStats(2) = Val(TempString(51))
                    Player.PuntStats(3) = Val(TempString(52))
                    ' PuntStats(4) takes column 53 here, while the update path writes column 53 to
                    ' PuntStats(10).
                    Player.PuntStats(4) = Val(TempString(53))
                    Player.PuntStats(5) = Val(TempString(54))
                    Player.PuntStats(6) = Val(TempString(55))
                    Player.PuntStats(7) = Val(TempString(56))
                    Player.PuntStats(8) = Val(TempString(57))
                    If Player.PuntStats(2) = 0 Then Player.PuntStats(2) = Val(TempString(50)) * Val(TempString(58))
                    Player.KickStats(1) = Val(TempString(60))
                    Player.KickStats(2) = Val(TempString(61))
                    ' KickStats(3) is set outright, without the keep-the-larger test.
                    Player.KickStats(3) = Val(TempString(62))
                    Player.KickStats(4) = Val(TempString(63))
                    Player.KickStats(5) = Val(TempString(64))
                    Player.KickStats(6) = Val(TempString(65))
                    Player.KickStats(7) = Val(TempString(66))
                    Player.KickStats(8) = Val(TempString(67))
                    Player.KickStats(9) = Val(TempString(68))
                    Player.KickStats(10) = Val(TempString(69))
                    Player.KickStats(11) = Val(TempString(70))
                    Player.KickStats(12) = Val(TempString(71))
                    Player.KickStats(13) = Val(TempString(72))
                    Player.KickStats(14) = Val(TempString(73))
                    Player.KickStats(15) = Val(TempString(74))
                    Player.KickStats(16) = Val(TempString(75))
                    ' KickStats(17) takes column 76 alone here, not the product with column 75
                    ' used on the update path.
                    Player.KickStats(17) = Val(TempString(76))
                    Player.KickStats(18) = Val(TempString(77))
                    Player.KickStats(19) = Val(TempString(78))
                    Player.KickStats(20) = Val(TempString(79))
                    Player.PuntRetStats(1) = Val(TempString(80))
                    Player.PuntRetStats(2) = Val(TempString(81))
                    Player.PuntRetStats(3) = Val(TempString(82))
                    Player.PuntRetStats(4) = Val(TempString(83))
                    Player.PuntRetStats(5) = Val(TempString(84))
                    ' This tests the stored slot rather than StatsFound(81) and a -1 in column 85,
                    ' so any column 85 value counts. For example, with column 81 zero, 8 in column
                    ' 80 and 9.5 in column 85 give 76.
                    If Player.PuntRetStats(2) = 0 Then Player.PuntRetStats(2) = Val(TempString(80)) * Val(TempString(85))
                    Player.KickRetStats(1) = Val(TempString(90))
                    Player.KickRetStats(2) = Val(TempString(91))
                    Player.KickRetStats(3) = Val(TempString(92))
                    Player.KickRetStats(4) = Val(TempString(93))
                    ' Kick returns follow the same rule, using columns 90, 91 and 94.
                    If Player.KickRetStats(2) = 0 Then Player.KickRetStats(2) = Val(TempString(90)) * Val(TempString(94))
                    ' Columns 190 to 207 go into PFFStats(1) to PFFStats(18), with the same
                    ' times-ten slots as the update path.
                    For d = 0 To 17
                        ' Column 208 and the PFFStats2 slots are not written for a new player, and
                        ' no reordering of positions by grade takes place.
                        If StatsFound(190 + d) Then
                            Select Case d
                                Case 1, 2, 3, 12, 13, 14
                                    ' Slot d + 1 is written, so d = 1 stores column 191 times ten
                                    ' in PFFStats(2).
                                    Player.PFFStats(d + 1) = Val(TempString(190 + d)) * 10
                                Case Else
                                    Player.PFFStats(d + 1) = Val(TempString(190 + d))
                            End Select
                        End If
                    Next d
                    Player.Version = "4SSV5.2"
                    ' The whole Player structure is written over the record that CreateNewPlayer
                    ' made.
                    FilePut(PlayerNum, Player, PlayerLastRecord)
                Else
                    ' Unmatched rows are only listed. Column 99 replaces the first name in the
                    ' list when that column exists.
                    If found = False And chkAddNewPlayers.Checked = False Then
                        ' A matched row also reaches this Else, and the inner test keeps it off
                        ' the list. Fields are joined with single spaces and shown as read, so
                        ' absent columns appear as 0.
                        If StatsFound(99) Then
                            h = h & TempString(1) & " " & TempString(99) & " " & TempString(3) & " " & TempString(4) & " " & TempString(9) & " " & TempString(182) & " " & TempString(185) & "  in CSV file but not added to database" & vbCrLf
                        Else
                            h = h & TempString(1) & " " & TempString(2) & " " & TempString(3) & " " & TempString(4) & " " & TempString(9) & " " & TempString(182) & " " & TempString(185) & "  in CSV file but not added to database" & vbCrLf
                        End If
                    End If
                End If
            End If
        End While
        Finally
            ' Only the CSV file is closed here. The player file stays open under PlayerNum.
            FileClose(SSNum)
        End Try
        ' The report, with added players and unlisted rows, replaces the clipboard contents in a
        ' single call.
        Clipboard.SetText(h)
        ' The count is the total number of records in the file, not the number updated.
        MsgBox("Completed putting " & PlayerLastRecord & " records")
        ' This message appears even when no row was listed, in which case the clipboard holds only
        ' the leading space.
        MsgBox("Not found list has been copied to clipboard.  Paste in Notepad.")
        ' Browsing starts again from the first record.
        PlayerCurrentRecord = 1
    End Sub
End Class
