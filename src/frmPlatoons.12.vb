' Copies a player number from one slot of the selected package into the matching slots of its
' sibling packages, then clears any second copy of that number, all against the Team record stored
' at TeamCurrentRecord in file TeamNum. The numbered forward buttons pass their slot index (0 to
' 10) to ForwardPlayers. ForwardPlayers reads the record, copies the value within one of three
' groups of arrays, writes the record back, and hands the copied value to CheckPlatoons.
' CheckPlatoons rereads the record and, in each of the fifteen packages, zeroes the second slot
' holding that value. The two platoon labels accept dropped text and call AddPlayer with their own
' index when the text parses to a nonzero number.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmPlatoons
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Platoon picks the source array: 1 to 5 select OPackage1 to OPackage5, 6 to 10 select
	''' DPackage1 to DPackage5, and 11 to 15 select KORetPackage, PTRetPackage, KOPackage, PTPackage
	''' and FieldGoal. The value at slot x of the source is copied into the other four arrays of the
	''' same group. Any other Platoon value copies nothing, yet the record is still written and
	''' CheckPlatoons still runs, with 0.
	''' </summary>
	Public Sub ForwardPlayers(ByVal x As Short)
		
		' Holds the copied player value so CheckPlatoons can search for duplicates of it; it stays
		' 0 when no Case matches.
		Dim CheckLeadBelow As Short
		' Reloads the record so the copy starts from what is on disk; unsaved changes to Team in
		' memory are replaced.
		FileGet(TeamNum, Team, TeamCurrentRecord)
		' Platoon comes from shared state rather than a parameter, so its current value decides
		' which package the button acts on.
		Select Case Platoon
			Case 1
				
				' An empty slot (0) has nothing to copy, so the method leaves before writing the
				' record or checking for duplicates.
				If Team.OPackage1(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.OPackage1(x)
				' Offense copies keep the same slot index. For example, if x = 3 holds 17, then 17
				' goes into slot 3 of OPackage2 through OPackage5.
				Team.OPackage2(x) = Team.OPackage1(x)
				Team.OPackage3(x) = Team.OPackage1(x)
				Team.OPackage4(x) = Team.OPackage1(x)
				Team.OPackage5(x) = Team.OPackage1(x)
			Case 2
				
				If Team.OPackage2(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.OPackage2(x)
				
				Team.OPackage1(x) = Team.OPackage2(x)
				Team.OPackage3(x) = Team.OPackage2(x)
				Team.OPackage4(x) = Team.OPackage2(x)
				Team.OPackage5(x) = Team.OPackage2(x)
			Case 3
				
				If Team.OPackage3(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				
				CheckLeadBelow = Team.OPackage3(x)
				
				Team.OPackage2(x) = Team.OPackage3(x)
				Team.OPackage1(x) = Team.OPackage3(x)
				Team.OPackage4(x) = Team.OPackage3(x)
				Team.OPackage5(x) = Team.OPackage3(x)
			Case 4
				
				If Team.OPackage4(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.OPackage4(x)
				Team.OPackage2(x) = Team.OPackage4(x)
				Team.OPackage3(x) = Team.OPackage4(x)
				Team.OPackage1(x) = Team.OPackage4(x)
				Team.OPackage5(x) = Team.OPackage4(x)
			Case 5
				
				If Team.OPackage5(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.OPackage5(x)
				Team.OPackage2(x) = Team.OPackage5(x)
				Team.OPackage3(x) = Team.OPackage5(x)
				Team.OPackage4(x) = Team.OPackage5(x)
				Team.OPackage1(x) = Team.OPackage5(x)
			Case 6
				
				If Team.DPackage1(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.DPackage1(x)
				
				' Defense copies depend on x. Slots 0 to 2, and 7 and up, keep the same index in
				' every target. Slots 3 to 6 land in shifted slots that differ from one target
				' array to the next.
				Select Case x
					Case Is <= 2
						Team.DPackage2(x) = Team.DPackage1(x)
						Team.DPackage3(x) = Team.DPackage1(x)
						Team.DPackage4(x) = Team.DPackage1(x)
						Team.DPackage5(x) = Team.DPackage1(x)
					Case 3
						' Example: if x = 3 holds 22, then 22 is written to slot 4 of DPackage2
						' and DPackage4 and to slot 5 of DPackage3 and DPackage5, leaving slot 3
						' of those arrays unchanged.
						Team.DPackage2(4) = Team.DPackage1(x)
						Team.DPackage3(5) = Team.DPackage1(x)
						Team.DPackage4(4) = Team.DPackage1(x)
						Team.DPackage5(5) = Team.DPackage1(x)
					Case 4
						Team.DPackage2(5) = Team.DPackage1(x)
						Team.DPackage3(6) = Team.DPackage1(x)
						Team.DPackage4(x) = Team.DPackage1(x)
						Team.DPackage5(5) = Team.DPackage1(x)
						
					Case 5
						Team.DPackage2(x) = Team.DPackage1(x)
						Team.DPackage3(6) = Team.DPackage1(x)
						Team.DPackage4(6) = Team.DPackage1(x)
						Team.DPackage5(x) = Team.DPackage1(x)
						
					Case 6
						Team.DPackage2(x) = Team.DPackage1(x)
						Team.DPackage3(x) = Team.DPackage1(x)
						Team.DPackage4(x) = Team.DPackage1(x)
						Team.DPackage5(5) = Team.DPackage1(x)
						
					Case Is >= 7
						Team.DPackage2(x) = Team.DPackage1(x)
						Team.DPackage3(x) = Team.DPackage1(x)
						Team.DPackage4(x) = Team.DPackage1(x)
						Team.DPackage5(x) = Team.DPackage1(x)
				End Select
				
			Case 7
				If Team.DPackage2(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.DPackage2(x)
				' Same scheme with DPackage2 as the source, but the shifted targets differ from
				' those used when Platoon is 6.
				Select Case x
					Case Is <= 2
						Team.DPackage1(x) = Team.DPackage2(x)
						Team.DPackage3(x) = Team.DPackage2(x)
						Team.DPackage4(x) = Team.DPackage2(x)
						Team.DPackage5(x) = Team.DPackage2(x)
					Case 3
						Team.DPackage1(2) = Team.DPackage2(x)
						Team.DPackage3(4) = Team.DPackage2(x)
						Team.DPackage4(x) = Team.DPackage2(x)
						Team.DPackage5(x) = Team.DPackage2(x)
						
					Case 4
						Team.DPackage1(3) = Team.DPackage2(x)
						Team.DPackage3(5) = Team.DPackage2(x)
						Team.DPackage4(x) = Team.DPackage2(x)
						Team.DPackage5(5) = Team.DPackage2(x)
					Case 5
						Team.DPackage1(x) = Team.DPackage2(x)
						' For x = 5 the value goes to slot 9 of DPackage3 and slot 4 of DPackage4,
						' while DPackage1 and DPackage5 receive it in slot 5.
						Team.DPackage3(9) = Team.DPackage2(x)
						Team.DPackage4(4) = Team.DPackage2(x)
						Team.DPackage5(x) = Team.DPackage2(x)
					Case 6
						Team.DPackage1(x) = Team.DPackage2(x)
						Team.DPackage3(x) = Team.DPackage2(x)
						Team.DPackage4(x) = Team.DPackage2(x)
						Team.DPackage5(5) = Team.DPackage2(x)
					Case Is >= 7
						Team.DPackage1(x) = Team.DPackage2(x)
						Team.DPackage3(x) = Team.DPackage2(x)
						Team.DPackage4(x) = Team.DPackage2(x)
						Team.DPackage5(x) = Team.DPackage2(x)
				End Select
				
				
			Case 8
				If Team.DPackage3(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.DPackage3(x)
				' With DPackage3 as the source, only slots 0 to 1 and 7 and up keep the same
				' index; slots 2 to 6 are remapped, mostly to lower indexes.
				Select Case x
					Case Is <= 1
						Team.DPackage2(x) = Team.DPackage3(x)
						Team.DPackage1(x) = Team.DPackage3(x)
						Team.DPackage4(x) = Team.DPackage3(x)
						Team.DPackage5(x) = Team.DPackage3(x)
					Case 2
						Team.DPackage2(x) = Team.DPackage3(x)
						Team.DPackage1(1) = Team.DPackage3(x)
						Team.DPackage4(x) = Team.DPackage3(x)
						Team.DPackage5(x) = Team.DPackage3(x)
					Case 3
						Team.DPackage2(2) = Team.DPackage3(x)
						Team.DPackage1(1) = Team.DPackage3(x)
						Team.DPackage4(2) = Team.DPackage3(x)
						Team.DPackage5(2) = Team.DPackage3(x)
					Case 4
						Team.DPackage2(3) = Team.DPackage3(x)
						Team.DPackage1(2) = Team.DPackage3(x)
						Team.DPackage4(3) = Team.DPackage3(x)
						Team.DPackage5(3) = Team.DPackage3(x)
					Case 5
						Team.DPackage2(4) = Team.DPackage3(x)
						Team.DPackage1(4) = Team.DPackage3(x)
						Team.DPackage4(4) = Team.DPackage3(x)
						Team.DPackage5(x) = Team.DPackage3(x)
					Case 6
						Team.DPackage2(x) = Team.DPackage3(x)
						Team.DPackage1(x) = Team.DPackage3(x)
						Team.DPackage4(x) = Team.DPackage3(x)
						Team.DPackage5(5) = Team.DPackage3(x)
					Case Is >= 7
						Team.DPackage2(x) = Team.DPackage3(x)
						Team.DPackage1(x) = Team.DPackage3(x)
						Team.DPackage4(x) = Team.DPackage3(x)
						Team.DPackage5(x) = Team.DPackage3(x)
				End Select
			Case 9
				If Team.DPackage4(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.DPackage4(x)
				Select Case x
					Case Is <= 1
						Team.DPackage2(x) = Team.DPackage4(x)
						Team.DPackage3(x) = Team.DPackage4(x)
						Team.DPackage1(x) = Team.DPackage4(x)
						Team.DPackage5(x) = Team.DPackage4(x)
					Case 2
						Team.DPackage2(x) = Team.DPackage4(x)
						Team.DPackage3(x) = Team.DPackage4(x)
						Team.DPackage1(1) = Team.DPackage4(x)
						Team.DPackage5(x) = Team.DPackage4(x)
					Case 3
						Team.DPackage2(x) = Team.DPackage4(x)
						Team.DPackage3(4) = Team.DPackage4(x)
						Team.DPackage1(2) = Team.DPackage4(x)
						Team.DPackage5(x) = Team.DPackage4(x)
					Case 4
						Team.DPackage2(x) = Team.DPackage4(x)
						Team.DPackage3(x) = Team.DPackage4(x)
						Team.DPackage1(x) = Team.DPackage4(x)
						Team.DPackage5(x) = Team.DPackage4(x)
					Case 5
						' For x = 5 only slot 4 of DPackage5 receives the value, and DPackage1 to
						' DPackage3 are left as they were.
						Team.DPackage5(4) = Team.DPackage4(x)
					Case 6
						Team.DPackage2(x) = Team.DPackage4(x)
						Team.DPackage3(x) = Team.DPackage4(x)
						Team.DPackage1(x) = Team.DPackage4(x)
						Team.DPackage5(5) = Team.DPackage4(x)
					Case Is >= 7
						Team.DPackage2(x) = Team.DPackage4(x)
						Team.DPackage3(x) = Team.DPackage4(x)
						Team.DPackage1(x) = Team.DPackage4(x)
						Team.DPackage5(x) = Team.DPackage4(x)
				End Select
			Case 10
				If Team.DPackage5(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.DPackage5(x)
				Select Case x
					Case Is <= 1
						Team.DPackage2(x) = Team.DPackage5(x)
						Team.DPackage3(x) = Team.DPackage5(x)
						Team.DPackage4(x) = Team.DPackage5(x)
						Team.DPackage1(x) = Team.DPackage5(x)
					Case 2
						Team.DPackage2(x) = Team.DPackage5(x)
						Team.DPackage3(x) = Team.DPackage5(x)
						Team.DPackage4(x) = Team.DPackage5(x)
						Team.DPackage1(1) = Team.DPackage5(x)
					Case 3
						Team.DPackage2(x) = Team.DPackage5(x)
						Team.DPackage3(4) = Team.DPackage5(x)
						Team.DPackage4(x) = Team.DPackage5(x)
						Team.DPackage1(2) = Team.DPackage5(x)
					' For x = 4 and x = 6 nothing is copied, but the record is still written and
					' CheckPlatoons still runs with the source value.
					Case 4
					Case 5
						Team.DPackage2(x) = Team.DPackage5(x)
						Team.DPackage3(x) = Team.DPackage5(x)
						Team.DPackage4(4) = Team.DPackage5(x)
						Team.DPackage1(4) = Team.DPackage5(x)
					Case 6
					Case Is >= 7
						Team.DPackage2(x) = Team.DPackage5(x)
						Team.DPackage3(x) = Team.DPackage5(x)
						Team.DPackage4(x) = Team.DPackage5(x)
						Team.DPackage1(x) = Team.DPackage5(x)
				End Select
			Case 11
				If Team.KORetPackage(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.KORetPackage(x)
				' These five arrays always share slot x, as in the offense group.
				Team.PTRetPackage(x) = Team.KORetPackage(x)
				Team.PTPackage(x) = Team.KORetPackage(x)
				Team.KOPackage(x) = Team.KORetPackage(x)
				Team.FieldGoal(x) = Team.KORetPackage(x)
			Case 12
				If Team.PTRetPackage(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.PTRetPackage(x)
				Team.KORetPackage(x) = Team.PTRetPackage(x)
				Team.PTPackage(x) = Team.PTRetPackage(x)
				Team.KOPackage(x) = Team.PTRetPackage(x)
				Team.FieldGoal(x) = Team.PTRetPackage(x)
			Case 13
				If Team.KOPackage(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.KOPackage(x)
				Team.KORetPackage(x) = Team.KOPackage(x)
				Team.PTPackage(x) = Team.KOPackage(x)
				Team.PTRetPackage(x) = Team.KOPackage(x)
				Team.FieldGoal(x) = Team.KOPackage(x)
			Case 14
				If Team.PTPackage(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.PTPackage(x)
				Team.KORetPackage(x) = Team.PTPackage(x)
				Team.PTRetPackage(x) = Team.PTPackage(x)
				Team.KOPackage(x) = Team.PTPackage(x)
				Team.FieldGoal(x) = Team.PTPackage(x)
			Case 15
				If Team.FieldGoal(x) = 0 Then 'X is sent in by the forward button to move that lead up
					Exit Sub
				End If
				CheckLeadBelow = Team.FieldGoal(x)
				Team.KORetPackage(x) = Team.FieldGoal(x)
				Team.KOPackage(x) = Team.FieldGoal(x)
				Team.PTRetPackage(x) = Team.FieldGoal(x)
				Team.PTPackage(x) = Team.FieldGoal(x)
		End Select
		' The record must be written before CheckPlatoons runs, because CheckPlatoons rereads it
		' from the file; without this put, the copies would be lost.
		FilePut(TeamNum, Team, TeamCurrentRecord)
		' Passes the copied value so each package can be cleared of a second copy of it.
		CheckPlatoons(x, CheckLeadBelow)
	End Sub
	''' <summary>
	''' Scans all fifteen packages for the value y in slots 0 to 10. In each package, the first slot
	''' holding y is kept, the second is set to 0, and the record is written; a third or later copy
	''' in the same package stays. Example: if OPackage2 holds 17 in slots 3 and 5, slot 5 becomes
	''' 0. A freshly copied value therefore survives only when it landed at a lower index than the
	''' copy already there.
	''' </summary>
	Public Sub CheckPlatoons(ByVal x As Short, ByVal y As Short)
		
		Dim Rec As Integer
		Dim Count As Short
		Dim WorkOnRec As Integer
		' Rereads the record that ForwardPlayers just wrote, so the scan sees the new copies.
		FileGet(TeamNum, Team, TeamCurrentRecord)
		' Every package is checked, including the source array and the arrays of the other groups,
		' since y may already appear in any of them.
		For WorkOnRec = 1 To 15
			' Count restarts for each package, so duplicates are judged within one array and not
			' across arrays.
			Count = 0
			Select Case WorkOnRec
				Case 1
					' Slots 0 to 10 are the same range of indexes sent by the eleven forward
					' buttons.
					For Rec = 0 To 10
						If y = Team.OPackage1(Rec) Then
							Count = Count + 1
							' Exit For after clearing means at most one slot per package is zeroed
							' on each call.
							If Count = 2 Then
								Team.OPackage1(Rec) = 0
								' Writing inside the loop saves each clearing at once; later
								' packages change the same in-memory Team and write it again.
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 2
					For Rec = 0 To 10
						If y = Team.OPackage2(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.OPackage2(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 3
					For Rec = 0 To 10
						If y = Team.OPackage3(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.OPackage3(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 4
					For Rec = 0 To 10
						If y = Team.OPackage4(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.OPackage4(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 5
					For Rec = 0 To 10
						If y = Team.OPackage5(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.OPackage5(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 6
					For Rec = 0 To 10
						If y = Team.DPackage1(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.DPackage1(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 7
					For Rec = 0 To 10
						If y = Team.DPackage2(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.DPackage2(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
						End If
					Next Rec
				Case 8
					For Rec = 0 To 10
						If y = Team.DPackage3(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.DPackage3(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 9
					For Rec = 0 To 10
						If y = Team.DPackage4(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.DPackage4(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 10
					For Rec = 0 To 10
						If y = Team.DPackage5(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.DPackage5(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 11
					For Rec = 0 To 10
						If y = Team.KORetPackage(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.KORetPackage(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
							
						End If
					Next Rec
				Case 12
					For Rec = 0 To 10
						If y = Team.PTRetPackage(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.PTRetPackage(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
						End If
					Next Rec
				Case 13
					For Rec = 0 To 10
						If y = Team.KOPackage(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.KOPackage(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
						End If
					Next Rec
				Case 14
					For Rec = 0 To 10
						If y = Team.PTPackage(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.PTPackage(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
						End If
					Next Rec
				Case 15
					For Rec = 0 To 10
						If y = Team.FieldGoal(Rec) Then
							Count = Count + 1
							If Count = 2 Then
								Team.FieldGoal(Rec) = 0
								FilePut(TeamNum, Team, TeamCurrentRecord)
								Exit For
							End If
						End If
					Next Rec
			End Select
		Next WorkOnRec
	End Sub
	
	''' <summary>
	''' Each forward button passes its own slot index: btnForward is slot 0, and btnForwardN is slot
	''' N.
	''' </summary>
	Private Sub btnForward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward.Click
		ForwardPlayers(0)
	End Sub
	
	Private Sub btnForward1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward1.Click
		ForwardPlayers(1)
	End Sub
	
	Private Sub btnForward2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward2.Click
		ForwardPlayers(2)
	End Sub
	
	Private Sub btnForward3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward3.Click
		ForwardPlayers(3)
	End Sub
	
	Private Sub btnForward4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward4.Click
		ForwardPlayers(4)
	End Sub
	
	Private Sub btnForward5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward5.Click
		ForwardPlayers(5)
	End Sub
	
	Private Sub btnForward6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward6.Click
		ForwardPlayers(6)
	End Sub
	
	Private Sub btnForward7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward7.Click
		ForwardPlayers(7)
	End Sub
	
	Private Sub btnForward8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward8.Click
		ForwardPlayers(8)
	End Sub
	
	Private Sub btnForward9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward9.Click
		ForwardPlayers(9)
	End Sub
	
	Private Sub btnForward10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnForward10.Click
		ForwardPlayers(10)
	End Sub
	
	Private Sub lblPlatoon0_DragEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DragEventArgs) Handles lblPlatoon0.DragEnter
		' Setting the Copy effect lets the label accept the drop; with no effect set, DragDrop
		' would not fire.
		eventArgs.Effect = System.Windows.Forms.DragDropEffects.Copy
	End Sub
	Private Sub lblPlatoon0_DragDrop(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DragEventArgs) Handles lblPlatoon0.DragDrop
		Dim HoldValue As Double
		' Val turns the dropped text into a number and gives 0 for text that does not start with a
		' number, so such drops are ignored.
		HoldValue = Val(eventArgs.Data.GetData(System.Windows.Forms.DataFormats.Text))
		If HoldValue = 0 Then Exit Sub
		' Only the label index reaches AddPlayer; the dropped number serves here just as a nonzero
		' check.
		AddPlayer(0)
	End Sub
	Private Sub lblPlatoon1_DragEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DragEventArgs) Handles lblPlatoon1.DragEnter
		eventArgs.Effect = System.Windows.Forms.DragDropEffects.Copy
	End Sub
	Private Sub lblPlatoon1_DragDrop(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DragEventArgs) Handles lblPlatoon1.DragDrop
		Dim HoldValue As Double
		HoldValue = Val(eventArgs.Data.GetData(System.Windows.Forms.DataFormats.Text))
		If HoldValue = 0 Then Exit Sub
		' Same handling as label 0, but with index 1.
		AddPlayer(1)
	End Sub
End Class
