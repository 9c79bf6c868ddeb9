' Shared helpers for player lookup, on-screen control layout, zone selection and text or XML
' formatting. Lookups scan module-level tables: PlayerID with PlayerPos1 to PlayerPos3, a
' caller-supplied code list, and DZone. PlatoonsToXML and NameAndRatings read records with FileGet
' into the shared Player variable, so whatever Player held before is overwritten. The layout
' routines derive every position from an image box that the caller must already have placed. The
' string helpers treat NUL and space characters as padding, so fixed-width record fields can be
' turned into trimmed text or XML elements.
Imports System.Drawing.Image
Imports System.Xml
Partial Module TheStuff


    ''' <summary>
    ''' Returns the 1-based slot in PlayerID whose value equals the trimmed c, or 0. Only the first
    ''' ID match is examined. If that player fails the position test, the result is 0 and later
    ''' slots are not searched.
    ''' </summary>
    Function FindPlayer(ByVal c As String, ByVal pos As String) As Short
        Dim Tough, I As Short
        ' A blank c returns 0 without scanning.
        If c.Trim = "" Then Exit Function
        For I = 1 To 200
            If PlayerID(I) = c.Trim Then
                ' IDs of fewer than nine characters skip the position check entirely. For example,
                ' a 5-character ID matches on the ID alone.
                If Len(PlayerID(I).Trim) >= 9 Then
                    Select Case pos.Trim
                        ' "off" accepts any of RB, WR, TE or QB in any of the three position
                        ' slots. The three checks are tried in slot order, and all of them yield
                        ' the same index.
                        Case "off"
                            If PlayerPos1(I) = "RB" Or PlayerPos1(I) = "WR" Or PlayerPos1(I) = "TE" Or PlayerPos1(I) = "QB" Then
                                Tough = I
                            End If
                            If Tough = 0 And (PlayerPos2(I) = "RB" Or PlayerPos2(I) = "WR" Or PlayerPos2(I) = "TE" Or PlayerPos2(I) = "QB") Then
                                Tough = I
                            End If
                            If Tough = 0 And (PlayerPos3(I) = "RB" Or PlayerPos3(I) = "WR" Or PlayerPos3(I) = "TE" Or PlayerPos3(I) = "QB") Then
                                Tough = I
                            End If
                        Case "G", "T", "C"
                            If PlayerPos1(I) = "T" Or PlayerPos1(I) = "G" Or PlayerPos1(I) = "C" Then
                                Tough = I
                            End If
                            If Tough = 0 And (PlayerPos2(I) = "T" Or PlayerPos2(I) = "G" Or PlayerPos2(I) = "C") Then
                                Tough = I
                            End If
                            If Tough = 0 And (PlayerPos3(I) = "T" Or PlayerPos3(I) = "G" Or PlayerPos3(I) = "C") Then
                                Tough = I
                            End If
                        Case "RB"
                            If PlayerPos1(I) = "RB" Or PlayerPos2(I) = "RB" Or PlayerPos3(I) = "RB" Then
                                Tough = I
                            End If
                        Case "QB"
                            If PlayerPos1(I) = "QB" Or PlayerPos2(I) = "QB" Or PlayerPos3(I) = "QB" Then
                                Tough = I
                            End If
                        Case "WR"
                            If PlayerPos1(I) = "WR" Or PlayerPos2(I) = "WR" Or PlayerPos3(I) = "WR" Then
                                Tough = I
                            End If
                        Case "TE"
                            If PlayerPos1(I) = "TE" Or PlayerPos2(I) = "TE" Or PlayerPos3(I) = "TE" Then
                                Tough = I
                            End If
                        Case "DE"
                            If PlayerPos1(I) = "DE" Or PlayerPos2(I) = "DE" Or PlayerPos3(I) = "DE" Then
                                Tough = I
                            End If
                        Case "DT"
                            If PlayerPos1(I) = "DT" Or PlayerPos2(I) = "DT" Or PlayerPos3(I) = "DT" Then
                                Tough = I
                            End If
                        Case "LB"
                            If PlayerPos1(I) = "LB" Or PlayerPos2(I) = "LB" Or PlayerPos3(I) = "LB" Then
                                Tough = I
                            End If
                        ' DB satisfies CB or S only when it is the primary position. A DB in slot
                        ' 2 or 3 is not accepted. Any pos not listed here yields 0.
                        Case "CB"
                            If PlayerPos1(I) = "CB" Or PlayerPos1(I) = "DB" Or PlayerPos2(I) = "CB" Or PlayerPos3(I) = "CB" Then
                                Tough = I
                            End If
                        Case "S"
                            If PlayerPos1(I) = "S" Or PlayerPos1(I) = "DB" Or PlayerPos2(I) = "S" Or PlayerPos3(I) = "S" Then
                                Tough = I
                            End If
                    End Select
                Else
                    Tough = I
                End If
                Exit For
            End If
        Next I
        Return Tough
    End Function

    ''' <summary>
    ''' Returns the index of the first CodeList entry from 1 to PlayerLastRecord that equals c after
    ''' both are trimmed, or 0. Element 0 is never compared. CodeList must hold at least
    ''' PlayerLastRecord + 1 entries.
    ''' </summary>
    Function FindPlayerFromCode(ByVal c As String, ByVal ParamArray CodeList() As String) As Short
        ' This local shadows the function's own name, so the result is carried by this variable
        ' rather than by the function name.
        Dim FindPlayer As Short = 0
        Dim I As Short
        If c.Trim = "" Then Exit Function
        For I = 1 To PlayerLastRecord
            If c.Trim = CodeList(I).Trim Then
                FindPlayer = I
                Exit For
            End If
        Next
        Return FindPlayer
    End Function


    ''' <summary>
    ''' Loads the defender image, then builds the action list beneath it. A colour strip is placed
    ''' to the right, and the list spans the width of both. picD must already be positioned and
    ''' sized.
    ''' </summary>
    Sub SetDControls(ByVal cbo As System.Windows.Forms.ComboBox, ByVal pic As System.Windows.Forms.PictureBox, ByVal picD As System.Windows.Forms.PictureBox, ByVal nm As String, ByVal h As String, ByVal zn As Short, ByVal ttip As String, ByVal FKolor As String, ByVal BKolor As String, ByVal FPic As String, ByVal tt As System.Windows.Forms.ToolTip)
        If h = "none" Then
            picD.Image = Nothing
        Else
            picD.Image = FromFile(FilePath & h)
        End If
        cbo.Visible = True
        cbo.ForeColor = System.Drawing.ColorTranslator.FromHtml(FKolor)
        cbo.BackColor = System.Drawing.ColorTranslator.FromHtml(BKolor)
        ' Items are only appended, never cleared first. Their order is fixed: name, blitz, read,
        ' drop back, run, pass, stunt. "---" fills a disallowed choice so that each action keeps
        ' the same index.
        cbo.Items.Add(nm)
        ' zn decides which actions are offered. For example, zn = 10 gives Blitz and Drop Back,
        ' but "---" in place of Stunt. zn = 5 gives Drop Back and Stunt, but no Blitz. zn = 15
        ' offers only Blitz of the three.
        If zn > 7 Then
            cbo.Items.Add("Blitz")
        Else
            cbo.Items.Add("---")
        End If
        cbo.Items.Add("Read & React")
        If zn < 15 Then
            cbo.Items.Add("Drop Back in Coverage")
        Else
            cbo.Items.Add("---")
        End If
        cbo.Items.Add("Conc. Run")
        cbo.Items.Add("Conc. Pass")
        If zn < 8 Then
            cbo.Items.Add("Stunt")
        Else
            cbo.Items.Add("---")
        End If
        cbo.SelectedIndex = 0
        cbo.Left = picD.Left
        cbo.Top = picD.Top + picD.Height
        tt.SetToolTip(picD, ttip)
        If FPic = "none" Then
            pic.Image = Nothing
        Else
            pic.Image = FromFile(Application.StartupPath & "\" & FPic)
        End If
        pic.Height = picD.Height
        pic.Left = picD.Left + picD.Width
        pic.Top = picD.Top
        ' Integer division, so a 50-pixel image gives a 10-pixel strip and a 52-pixel one also
        ' gives 10.
        pic.Width = picD.Width \ 5
        cbo.Width = picD.Width + pic.Width
        cbo.Text = nm
        cbo.Visible = True
        cbo.Refresh()
        pic.Visible = True
        pic.BringToFront()
    End Sub

    ''' <summary>
    ''' Works like SetDControls but for offence: a fixed 16-pixel label holds the name instead of an
    ''' action list. The caller supplies the strip width instead of having it derived.
    ''' </summary>
    Sub SetOControls(ByVal lbl As System.Windows.Forms.Label, ByVal pic As System.Windows.Forms.PictureBox, ByVal picO As System.Windows.Forms.PictureBox, ByVal nm As String, ByVal h As String, ByVal zn As Short, ByVal ttip As String, ByVal FKolor As String, ByVal BKolor As String, ByVal FPic As String, ByVal tt As System.Windows.Forms.ToolTip, ByVal picwidth As Integer)
        If h = "none" Then
            picO.Image = Nothing
        Else
            picO.Image = FromFile(FilePath & h)
        End If
        lbl.Visible = True
        lbl.ForeColor = System.Drawing.ColorTranslator.FromHtml(FKolor)
        lbl.BackColor = System.Drawing.ColorTranslator.FromHtml(BKolor)
        lbl.Text = nm
        lbl.Height = 16
        lbl.Left = picO.Left
        lbl.Top = picO.Top + picO.Height
        tt.SetToolTip(picO, ttip)
        If FPic = "none" Then
            pic.Image = Nothing
        Else
            pic.Image = FromFile(Application.StartupPath & "\" & FPic)
        End If
        pic.Height = picO.Height
        pic.Width = picwidth
        pic.Left = picO.Left + picO.Width
        pic.Top = picO.Top
        lbl.Width = picO.Width + pic.Width
        lbl.Visible = True
        pic.Visible = True
        picO.Visible = True
    End Sub

    ''' <summary>
    ''' Maps a zone code x to four candidate DZone values in order of preference. Any x not listed
    ''' returns 0 without a search.
    ''' </summary>
    Function ProximityFinder(ByVal x As Short) As Integer
        Select Case x
            Case 28, 35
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

    ''' <summary>
    ''' Scans DZone slots 0 to 10 for x, then y, then z, then zz, and returns the first slot holding
    ''' the earliest candidate found. For example, if no slot holds x but slot 4 holds z, the result
    ''' is 4. If none is found, the result is 10, the last slot.
    ''' </summary>
    Function ProximityFinder2(ByVal x As Short, ByVal y As Short, ByVal z As Short, ByVal zz As Short) As Integer
        Dim I As Short = 0
        For I = 0 To 10
            If DZone(I) = x Then
                Return I
            End If
        Next I
        For I = 0 To 10
            If DZone(I) = y Then
                Return I
            End If
        Next I
        For I = 0 To 10
            If DZone(I) = z Then
                Return I
            End If
        Next I
        For I = 0 To 10
            If DZone(I) = zz Then
                Return I
            End If
        Next I
        Return 10
    End Function

    ''' <summary>
    ''' Any unrecognised name, including an empty one, returns 1, the same code as "Pro Set".
    ''' </summary>
    Function ConvertFormationToNumber(ByVal form As String) As Short
        Select Case form
            Case "Pro Set"
                Return 1
            Case "Ace"
                Return 2
            Case "2 TE"
                Return 3
            Case "I Formation"
                Return 4
            Case "Spread"
                Return 5
            Case "Shotgun"
                Return 6
            Case "Empty Backfield"
                Return 17
            Case "Flexbone"
                Return 27
            Case "Jumbo"
                Return 18
            Case "Pistol"
                Return 19
            Case "Power I"
                Return 20
            Case "Single Wing"
                Return 21
            Case "T Formation"
                Return 22
            Case "Veer"
                Return 23
            Case "Wildcat"
                Return 24
            Case "Wing-T", "Wing T"
                Return 25
            Case "Wishbone"
                Return 26
        End Select
        Return 1
    End Function

    ''' <summary>
    ''' Emits a PLATOONS block with exactly 11 PLATOON elements, so plt needs at least 11 entries.
    ''' att is inserted into the attribute as given.
    ''' </summary>
    Function PlatoonsToXML(ByVal att As String, ByVal ParamArray plt() As Short) As String
        Dim I As Short
        Dim Punch As String
        ' Punch starts as Nothing, which concatenates as an empty string.
        Punch = Punch & "    <PLATOONS pt='" & att & "'>" & vbCrLf
        For I = 0 To 10
            ' A nonzero entry is a record number, and its CodeNumber is written. Zero writes " 0"
            ' instead of reading the file.
            If plt(I) Then
                FileGet(PlayerNum, Player, plt(I))
                Punch = Punch & "      <PLATOON>" & Player.CodeNumber.Trim & "</PLATOON>" & vbCrLf
            Else
                Punch = Punch & "      <PLATOON> 0</PLATOON>" & vbCrLf
            End If
        Next I
        Punch = Punch & "    </PLATOONS>" & vbCrLf
        Return Punch
    End Function

    ''' <summary>
    ''' Strips trailing NUL and space characters only. Leading padding and interior padding are
    ''' kept. For example, "Bob" followed by two spaces and a NUL returns "Bob". A string made only
    ''' of padding returns "".
    ''' </summary>
    Function Trim2(ByVal x As String) As String
        Dim I As Short
        If Len(x) = 0 Then Return ""
        I = Len(x)
        Trim2 = x
LOOPER:
        If Asc(Mid(x, I, 1)) = 0 Or Asc(Mid(x, I, 1)) = 32 Then
            ' Each pass cuts one character and steps back. The loop stops at the first character
            ' that is not padding, or at the start of the string.
            Trim2 = Mid(x, 1, I - 1)
            I = I - 1
            If I > 0 Then GoTo LOOPER
        End If
    End Function

    ''' <summary>
    ''' Wraps the trimmed s between x1 and x2 and ends it with a line break. For example, " Bob "
    ''' with "&lt;N&gt;" and "&lt;/N&gt;" gives "&lt;N&gt;Bob&lt;/N&gt;" followed by a line break.
    ''' </summary>
    Function Trimmer(ByVal s As String, ByVal x1 As String, ByVal x2 As String) As String
        Dim Hold As String
        If Len(s) >= 1 Then
            ' An empty s, or one whose first character is NUL, is treated as an unset field and
            ' yields an empty element.
            If Asc(Mid(s, 1, 1)) <> 0 Then
                Hold = x1 & s.Trim & x2 & vbCrLf
            Else
                Hold = x1 & x2 & vbCrLf
            End If
        Else
            Hold = x1 & x2 & vbCrLf
        End If
        Return Hold
    End Function

    ''' <summary>
    ''' True for an empty string, for "0" after trimming, or for text that starts with NUL or a
    ''' space. Anything else falls through to the default False.
    ''' </summary>
    Function NullChar(ByVal x As String) As Boolean
        If x = "" Then Return True
        If x.Trim = "0" Then Return True
        If Asc(Mid(x, 1, 1)) = 0 Or Asc(Mid(x, 1, 1)) = 32 Then Return True
    End Function

    ''' <summary>
    ''' Clamps x into the range min to max and stores it as the element's text. For example, x = 120
    ''' with a range of 0 to 99 stores "99". Since max is applied last, a range with min greater
    ''' than max stores max.
    ''' </summary>
    Function XmlPlace(ByVal n As Xml.XmlElement, ByVal x As Short, ByVal min As Short, ByVal max As Short)
        If x < min Then x = min
        If x > max Then x = max
        n.InnerText = x.ToString
    End Function

    ''' <summary>
    ''' Builds one display row: name, positions, six ratings and injury. Record 0 returns "" without
    ''' reading the file.
    ''' </summary>
    Function NameAndRatings(ByVal x As Short) As String
        Dim Hold As String = ""
        If x = 0 Then Return ""
        FileGet(PlayerNum, Player, x)
        Hold = Hold & Player.LastName.Trim & ", " & Player.FirstName
        ' Truncation caps the name at 20 characters but does not pad it. A shorter name therefore
        ' shifts every later column left.
        Hold = Mid(Hold, 1, 20)
        Hold = Hold & Trim2(Player.Position1) & " "
        If Trim2(Player.Position2) = "" Then
            Hold = Hold & "        "
        Else
            Hold = Hold & Trim(Player.Position2) & "      "
        End If
        ' Caps the name and position part at 26 characters. For example, a 20-character name plus
        ' "WR " and "TE" with six spaces reaches 31 characters, so it is cut to end in "TE ".
        Hold = Mid(Hold, 1, 26)
        Hold = Hold & Player.RatingX(0).ToString & " " & Player.RatingA(0).ToString & " " & Player.RatingB(0).ToString & " " & Player.RatingC(0).ToString & " " & Player.RatingD(0).ToString & " " & Player.RatingE(0).ToString & " " & Player.Injury
        Return Hold
    End Function


End Module
