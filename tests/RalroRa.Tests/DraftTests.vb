Option Strict Off
Option Explicit On
''' <summary>
''' The roster and draft screen, opened from Form1's menu.
''' </summary>
<Collection("Forms")>
Public Class DraftTests
    <Fact>
    Public Sub ExportsCsvRosterOfTheTeam()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmDraft)(Main.mnuDraft, Sub(f) f.mnuCSVRoster.PerformClick())
        Main.Close()
        Dim Lines() As String = IO.File.ReadAllLines(FilePath.Replace("\", "/") & "ROST1CHI.CSV")
        Assert.Equal(48, Lines.Length)
    End Sub
End Class
