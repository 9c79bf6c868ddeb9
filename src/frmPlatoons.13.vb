' Lets the user drag an entry from List1 onto one of the numbered platoon labels, and checks
' whether a team's platoons are fully staffed. A single click in List1 starts a drag that carries
' the entry's position plus one. Each platoon label accepts the drop as a copy and, if that number
' is nonzero, calls AddPlayer with the label's own platoon number. btnCheck reads the current team
' record from file and walks fifteen packages in a fixed order. It reports the first package that
' has an empty slot, or confirms that all of them are filled.
Option Strict Off
Option Explicit On

Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting Copy here lets the label accept the drop; if the effect were left at None, WinForms
    ''' would not raise DragDrop for this label.
    ''' </summary>
    Private Sub lblPlatoon2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon2.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    ''' <summary>
    ''' The dropped number only decides whether AddPlayer runs; AddPlayer is given just the platoon
    ''' number 2. A drag sent with nothing selected carries " 0", Val gives 0, and the drop is
    ''' ignored.
    ''' </summary>
    Private Sub lblPlatoon2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon2.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(2)
    End Sub
    Private Sub lblPlatoon3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon3.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub lblPlatoon3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon3.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(3)
    End Sub
    ''' <summary>
    ''' The handler pairs for labels 3 through 10 repeat the same pattern, each passing its own
    ''' platoon number to AddPlayer.
    ''' </summary>
    Private Sub lblPlatoon4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon4.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub lblPlatoon4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon4.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(4)
    End Sub
    Private Sub lblPlatoon5_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon5.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub lblPlatoon5_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon5.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(5)
    End Sub
    Private Sub lblPlatoon6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon6.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub lblPlatoon6_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon6.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(6)
    End Sub
    Private Sub lblPlatoon7_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon7.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub lblPlatoon7_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon7.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(7)
    End Sub
    Private Sub lblPlatoon8_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon8.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub lblPlatoon8_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon8.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(8)
    End Sub
    Private Sub lblPlatoon9_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon9.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub lblPlatoon9_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon9.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(9)
    End Sub
    Private Sub lblPlatoon10_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon10.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    ''' <summary>
    ''' Example: List1 entry at index 4 sends " 5", Val returns 5, which is nonzero, so
    ''' AddPlayer(10) runs.
    ''' </summary>
    Private Sub lblPlatoon10_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblPlatoon10.DragDrop
        If Val(e.Data.GetData(DataFormats.Text)) <> 0 Then AddPlayer(10)
    End Sub
    Private Sub List1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List1.MouseDown
        ' Sends the list position plus one, so 0 can only mean nothing was selected (SelectedIndex
        ' -1). Str puts a leading space before positive numbers, which Val on the drop side skips.
        ' Only a single click starts a drag, so the second click of a double-click reaches the list.
        If e.Clicks = 1 Then List1.DoDragDrop(Str(List1.SelectedIndex + 1), DragDropEffects.Copy Or DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Checks the packages one at a time and stops at the first with an unfilled slot, so the user
    ''' sees at most one message about a missing platoon per click.
    ''' </summary>
    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click

        ' AllFilled is not a flag but a step counter: each pass of the loop raises it by one and
        ' selects which package to inspect.
        Dim Counter As Short, AllFilled As Short
        ' retval stays unassigned until a package fails; in VB an unassigned String compares equal
        ' to "", so untouched passes fall through the check below.
        Dim retval As String


        ' Reloads the team record numbered TeamCurrentRecord from file number TeamNum, so the
        ' check sees what is saved on disk rather than any unsaved edits.
        FileGet(TeamNum, Team, TeamCurrentRecord)
        Do
            AllFilled = AllFilled + 1
            ' Cases 1 to 5 cover the offensive packages, 6 to 10 the defensive ones, and 11 to 15
            ' the special teams, which fixes the order in which problems are reported.
            Select Case AllFilled


                Case 1
                    ' Every package is checked over eleven slots, indices 0 through 10, and a slot
                    ' holding 0 counts as unfilled. Exit For stops at the first empty slot, since
                    ' one empty slot is enough to fail the package.
                    For Counter = 0 To 10
                        If Team.OPackage1(Counter) = 0 Then
                            retval = "Pro Set"
                            Exit For
                        End If
                    Next Counter


                Case 2
                    For Counter = 0 To 10
                        If Team.OPackage2(Counter) = 0 Then
                            retval = "2-TE"
                            Exit For
                        End If
                    Next Counter

                Case 3
                    For Counter = 0 To 10
                        If Team.OPackage3(Counter) = 0 Then
                            retval = "Long"
                            Exit For
                        End If
                    Next Counter

                Case 4
                    For Counter = 0 To 10
                        If Team.OPackage4(Counter) = 0 Then
                            retval = "4 WR"
                            Exit For
                        End If
                    Next Counter

                Case 5
                    For Counter = 0 To 10
                        If Team.OPackage5(Counter) = 0 Then
                            retval = "Ace"
                            Exit For
                        End If
                    Next Counter


                ' Example: if every offensive package is full but DPackage1(7) is 0, passes 1 to 5
                ' leave retval empty, and pass 6 sets "3-4" and ends the check.
                Case 6
                    For Counter = 0 To 10
                        If Team.DPackage1(Counter) = 0 Then
                            retval = "3-4"
                            Exit For
                        End If
                    Next Counter

                Case 7
                    For Counter = 0 To 10
                        If Team.DPackage2(Counter) = 0 Then
                            retval = "4-3"
                            Exit For
                        End If
                    Next Counter

                Case 8
                    For Counter = 0 To 10
                        If Team.DPackage3(Counter) = 0 Then
                            retval = "Short Yardage Defense"
                            Exit For
                        End If
                    Next Counter

                Case 9
                    For Counter = 0 To 10
                        If Team.DPackage4(Counter) = 0 Then
                            retval = "Nickel"
                            Exit For
                        End If
                    Next Counter

                Case 10
                    For Counter = 0 To 10
                        If Team.DPackage5(Counter) = 0 Then
                            retval = "Dime"
                            Exit For
                        End If
                    Next Counter


                ' Kick and punt return packages are checked after all defensive packages, so they
                ' are reported only once offense and defense pass.
                Case 11
                    For Counter = 0 To 10
                        If Team.KORetPackage(Counter) = 0 Then
                            retval = "Kick Return"
                            Exit For
                        End If
                    Next Counter

                Case 12
                    For Counter = 0 To 10
                        If Team.PTRetPackage(Counter) = 0 Then
                            retval = "Punt Return"
                            Exit For
                        End If
                    Next Counter

                Case 13
                    For Counter = 0 To 10
                        If Team.KOPackage(Counter) = 0 Then
                            retval = "Kickoff"
                            Exit For
                        End If
                    Next Counter
                Case 14
                    For Counter = 0 To 10
                        If Team.PTPackage(Counter) = 0 Then
                            retval = "Punt"
                            Exit For
                        End If
                    Next Counter
                ' The last package checked; after this case the counter reaches 16 on the next
                ' pass.
                Case 15
                    For Counter = 0 To 10
                        If Team.FieldGoal(Counter) = 0 Then
                            retval = "Field Goal"
                            Exit For
                        End If
                    Next Counter
            End Select

            ' Any non-empty retval ends the handler here, which is why the success message below
            ' is reached only when no package failed.
            If retval <> "" Then
                MsgBox("The " & retval & " platoon is incomplete.")
                Exit Sub
            End If
        Loop Until AllFilled = 16
        ' Reached when AllFilled hits 16. No Case matches that value, so the pass does nothing,
        ' retval is still empty, and the Loop Until condition ends the loop.
        MsgBox("All critical platoons appear to be filled in correctly.  This team is ready to play football!")
    End Sub
End Class
