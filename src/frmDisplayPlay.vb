''' <summary>
''' Shows an image loaded from a file path and disposes it when the form closes, whether by the
''' toolbar button or otherwise.
''' </summary>
Public Class frmDisplayPlay
    Public pic As String

    Public Sub New(ByVal pic As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            ' Image.FromFile keeps the file locked until the image is disposed on close.
            picPlay.Image = Image.FromFile(pic)

        Catch ex As Exception
            ' An unreadable or missing file leaves the picture box empty, but the form still
            ' opens.
            Return
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub frmDisplayPlay_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If picPlay.Image IsNot Nothing Then
            Dim img As Image = picPlay.Image
            ' Detach before disposing so the box never paints a disposed image.
            picPlay.Image = Nothing
            img.Dispose()
        End If
    End Sub
End Class
