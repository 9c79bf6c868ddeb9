Partial Public Class frmNameImporter
    Inherits System.Windows.Forms.Form

#Region "Declarations - partial"
#End Region

#Region "Toolbar Button Control"

    Private Sub tbBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnExit.Click
        mnuExit.PerformClick
    End Sub

    Private Sub tbBtnOpenCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnOpenCSV.Click
        mnuOpenCSVUniversal.PerformClick()
    End Sub

    Private Sub tbBtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBtnImport.Click
        UniversalImport()
    End Sub


#End Region


#Region "General Tools"
    Private Sub NameSetup()
        Dim i, J As Short
        Dim Counter(3000) As Short
        ' Counts only matches at earlier indices, so a first occurrence gets 000; index 0 is never
        ' visited.
        For i = 1 To Records
            For J = 1 To i
                ' Compares upper-cased, so "ann" and "Ann" count as the same name; blank names are
                ' never counted.
                If UCase(TempNames(i)) = UCase(TempNames(J)) And i <> J And TempNames(i).Trim <> "" Then
                    Counter(i) += 1
                End If
            Next J
        Next i
        For i = 1 To Records
            TempNames(i) = UCase(TempNames(i))
            ' Example: Ann, Bob, Ann become ANN000, BOB000, ANN001. Records must stay within
            ' Counter's 3000.
            TempNames(i) += Format(CDbl(Counter(i)), "000")
        Next i
    End Sub


#End Region

End Class
