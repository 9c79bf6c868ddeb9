' Rolls four dice into the shared GlobalBritero record and, on request, shows each result as a
' label, a tooltip and a picture loaded from the Bitmaps folder under the startup path. It also
' moves one DZone entry from one zone to another, using CheckMove to accept the requested zone or
' CheckMove2 to supply a different one. Both routines work only through GlobalBritero, so callers
' read the rolled values and zones from there afterwards.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports Microsoft.Win32
Imports System.Media
Partial Friend Module TheStuff
	
	''' <summary>
	''' Rolls all four dice and stores them in GlobalBritero even when DisplayRoll is False. Only the
	''' labels, tooltips and pictures depend on it.
	''' </summary>
	Public Sub ThrowDice(ByVal DisplayRoll As Boolean, ByVal pD20 As PictureBox, ByVal pD10 As PictureBox, ByVal pD6a As PictureBox, ByVal pD6b As PictureBox, ByVal tt As ToolTip, ByVal lbld20 As Label, ByVal lbld10 As Label, ByVal lbld6a As Label, ByVal lbld6b As Label)
		
		' Rnd with a positive argument returns the next value in [0, 1), and Int floors it, so a
		' Rnd of 0.97 gives Int(20.4) = 20 and 0.0 gives 1; the range is always 1 to 20.
		GlobalBritero.D20 = Int(Rnd(1) * 20 + 1) 'gives 1 to 20
		' Without the +1 offset the ten-sided die runs 0 to 9, which is why its picture cases
		' below start at 0.
		GlobalBritero.D10 = Int(Rnd(1) * 10) 'gives 0 to 9
		GlobalBritero.D6a = Int(Rnd(1) * 6 + 1) 'gives 1 to 6
		GlobalBritero.D6b = Int(Rnd(1) * 6 + 1) 'gives 1 to 6
		' The sum of the two six-sided dice runs from 2 to 12, for example 4 + 6 = 10, so it fits
		' easily in a Short.
		GlobalBritero.D6 = CShort(GlobalBritero.D6a + GlobalBritero.D6b)
		
        ' All values are already stored at this point, so a hidden roll still changes
        ' GlobalBritero; only the controls are left untouched.
        If DisplayRoll Then
            lbld20.Text = GlobalBritero.D20.ToString
            lbld10.Text = GlobalBritero.D10.ToString
            lbld6a.Text = GlobalBritero.D6a.ToString
            lbld6b.Text = GlobalBritero.D6b.ToString

            tt.SetToolTip(pD10, GlobalBritero.D10.ToString)
            ' The picture being replaced is held so it can be disposed after the new one is set,
            ' since an Image from Image.FromFile keeps its file open until disposed.
            Dim oldD10 As Image = pD10.Image

            Select Case GlobalBritero.D10
                Case 0
                    ' If the bitmap file is missing, Image.FromFile throws and the rest of the
                    ' display update is skipped.
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-0.png")
                Case 1
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-1.png")
                Case 2
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-2.png")
                Case 3
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-3.png")
                Case 4
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-4.png")
                Case 5
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-5.png")
                Case 6
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-6.png")
                Case 7
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-7.png")
                Case 8
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-8.png")
                Case 9
                    pD10.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d10-9.png")
            End Select
            ' Disposing only when the picture box now holds a different object keeps the old image
            ' alive if no case matched and nothing was replaced.
            If oldD10 IsNot Nothing AndAlso oldD10 IsNot pD10.Image Then oldD10.Dispose()

            tt.SetToolTip(pD20, GlobalBritero.D20.ToString)
            Dim oldD20 As Image = pD20.Image

            ' The cases 1 to 20 cover exactly the range produced by the D20 roll above.
            Select Case GlobalBritero.D20
                Case 1
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-1.png")
                Case 2
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-2.png")
                Case 3
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-3.png")
                Case 4
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-4.png")
                Case 5
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-5.png")
                Case 6
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-6.png")
                Case 7
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-7.png")
                Case 8
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-8.png")
                Case 9
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-9.png")
                Case 10
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-10.png")
                Case 11
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-11.png")
                Case 12
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-12.png")
                Case 13
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-13.png")
                Case 14
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-14.png")
                Case 15
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-15.png")
                Case 16
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-16.png")
                Case 17
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-17.png")
                Case 18
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-18.png")
                Case 19
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-19.png")
                Case 20
                    pD20.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d20-20.png")
            End Select
            If oldD20 IsNot Nothing AndAlso oldD20 IsNot pD20.Image Then oldD20.Dispose()

            tt.SetToolTip(pD6a, GlobalBritero.D6a.ToString)
            Dim oldD6a As Image = pD6a.Image

            Select Case GlobalBritero.D6a
                Case 1
                    pD6a.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-1.png")
                Case 2
                    pD6a.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-2.png")
                Case 3
                    pD6a.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-3.png")
                Case 4
                    pD6a.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-4.png")
                Case 5
                    pD6a.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-5.png")
                Case 6
                    pD6a.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-6.png")
            End Select
            If oldD6a IsNot Nothing AndAlso oldD6a IsNot pD6a.Image Then oldD6a.Dispose()

            tt.SetToolTip(pD6b, GlobalBritero.D6b.ToString)
            Dim oldD6b As Image = pD6b.Image

            Select Case GlobalBritero.D6b
                Case 1
                    ' This loads the same files as the first six-sided die, but each call creates
                    ' its own Image object, so disposing one picture never affects the other box.
                    pD6b.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-1.png")
                Case 2
                    pD6b.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-2.png")
                Case 3
                    pD6b.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-3.png")
                Case 4
                    pD6b.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-4.png")
                Case 5
                    pD6b.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-5.png")
                Case 6
                    pD6b.Image = Image.FromFile(Application.StartupPath & "\Bitmaps\d6-6.png")
            End Select
            If oldD6b IsNot Nothing AndAlso oldD6b IsNot pD6b.Image Then oldD6b.Dispose()
        End If 'Display roll
		
	End Sub
	
	''' <summary>
	''' Moves the first DZone slot holding FromZone to ToZone when CheckMove accepts ToZone;
	''' otherwise it moves that slot to the non-zero zone returned by CheckMove2. If no slot holds
	''' FromZone, DZone is left as it was.
	''' </summary>
	Public Sub AllowMove(ByVal FromZone As Short, ByVal ToZone As Short)
		
		Dim t As Short
		Dim i As Short
		
		' The accepted target is written as is; the CheckMove2 branch below writes its own result
		' instead of ToZone.
		If CheckMove(ToZone) Then
			' Only indices 0 to 10 are searched, so DZone needs at least 11 entries, and Exit For
			' moves only one slot: with DZone(3) and DZone(7) both equal to 5, a move from 5 to 8
			' changes only DZone(3).
			For t = 0 To 10
				If GlobalBritero.DZone(t) = FromZone Then
					GlobalBritero.DZone(t) = ToZone
					Exit For
				End If
			Next t
		Else
			' A result of 0 from CheckMove2 leaves every slot unchanged, so 0 can never be a
			' target zone in this branch.
			i = CheckMove2(ToZone)
			
			' Any non-zero result is written without a further check, so this routine relies on
			' CheckMove2 to return a usable zone.
			If i <> 0 Then
				For t = 0 To 10
					If GlobalBritero.DZone(t) = FromZone Then
						GlobalBritero.DZone(t) = i
						Exit For
					End If
				Next t
			End If
		End If
		
	End Sub
	
End Module
