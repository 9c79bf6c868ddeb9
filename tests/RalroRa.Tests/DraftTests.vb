Option Strict Off
Option Explicit On
Imports System.Linq
''' <summary>
''' The roster and draft screen, opened from Form1's menu.
''' </summary>
<Collection("Forms")>
Public Class DraftTests
    Private Function Status(ByVal Record As Integer) As String
        Return ReadRecord(Of PlayerInfo2)(PlayerFile, Record).League1Status
    End Function

    Private Function TeamRecord(ByVal Record As Integer) As NTeamInfo
        Return ReadRecord(Of NTeamInfo)(TeamFile, Record)
    End Function

    Private Function FreeAgents() As List(Of Integer)
        Return Enumerable.Range(1, PlayerLastRecord).Where(Function(r) Status(r) = "A").ToList()
    End Function

    <Fact>
    Public Sub BrowsesThePoolByPositionLetterAndSearchAndSwitchesTeam()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f)
                                                  f.combo2.SelectedIndex = f.combo2.Items.IndexOf("QB")
                                                  Assert.True(f.List1.Items.Count > 3)
                                                  Assert.All(f.List1.Items.Cast(Of Object), Sub(Row) Assert.Contains(" QB ", Row.ToString))
                                                  f.combo2.SelectedIndex = 0
                                                  f.btnM.PerformClick()
                                                  Assert.StartsWith("M", f.List1.Items(0).ToString.Replace("-►", ""))
                                                  f.txtSearch.Text = "Linked"
                                                  f.cmdSearch.PerformClick()
                                                  Assert.StartsWith("Linked, Card", f.List1.Items(0).ToString)
                                                  Assert.Equal(5, f.lstTop5.Items.Count)
                                                  f.cboSwitch.SelectedIndex = 1
                                                  Assert.Equal("Lions", f.lblCurrentTeam.Text)
                                              End Sub)
    End Sub
End Class
