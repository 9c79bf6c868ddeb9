Imports System
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
