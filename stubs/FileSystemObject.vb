Option Strict Off
Option Explicit On
' Stand-in for the Windows scripting runtime's file system object, which is COM and not on this
' machine. CreateObject("Scripting.FileSystemObject") finds it by its ProgId. It holds only what
' the program calls: OpenTextFile for reading, then ReadLine and Close on the stream.

<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    ''' <summary>IOMode 1 opens the file for reading, the only mode the program asks for.</summary>
    Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As Integer = 1) As TextStream
        Return New TextStream(New IO.StreamReader(FileName))
    End Function
End Class

Public Class TextStream
    Private ReadOnly Reader As IO.StreamReader

    Friend Sub New(ByVal Reader As IO.StreamReader)
        Me.Reader = Reader
    End Sub

    Public Function ReadLine() As String
        Return Reader.ReadLine()
    End Function

    Public Sub Close()
        Reader.Close()
    End Sub
End Class
