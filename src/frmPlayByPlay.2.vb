Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel

Partial Public Class frmPlayByPlay
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
