' Builds the form's designer controls in the constructor, and on disposal releases the component
' container before the base form cleans up.
Option Strict Off

Partial Public Class frmGameOptions
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' An upper bound of 200 gives 201 elements, indexed 0 through 200.
    ''' </summary>
    Dim PlayerList(200) As Short
    Dim xmlVCoach As New Xml.XmlDocument, xmlHCoach As New Xml.XmlDocument

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
