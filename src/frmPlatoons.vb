' Declares one part of a Windows Forms window class: its private working fields plus the Friend
' WithEvents fields for its text boxes, list view, tooltip, menu items, numbered buttons and
' toolbar, with no methods in this part.
#Region "Imports"
Imports System.ComponentModel
#End Region

Partial Public Class frmPlatoons
    Inherits System.Windows.Forms.Form

    Private Txt As String
    ''' <summary>
    ''' PlayerUsed, P, StatsNumber and StatsFound are declared without bounds, so each is Nothing
    ''' until a ReDim or an assignment gives it a size, and indexing one before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Private PlayerUsed() As Short
    Private P() As String
    ''' <summary>
    ''' Short fields such as PosType, StatsCount, Records and Platoon only hold values from -32768
    ''' to 32767.
    ''' </summary>
    Private PosType As Short
    Private SSNum As Integer
    Private SSFile As String
    Private StatsCount As Short
    Private Records As Short
    Private StatsNumber() As Short
    Private StatsFound() As Boolean
    Private Platoon As Short
    Private PlayerPresent As String

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events, and assigning a
    ''' new instance to the field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents txtKORetTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtPTRetTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtKOCovTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtPTCovTotal As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ListView1 As System.Windows.Forms.ListView

    Private MovePlayer As Integer
    Private MovePlayerS As String
    Private ratings As Integer
    Private RemoveMan As Integer
    Private w As String
    Private x As Integer
    Private z As Integer
    ''' <summary>
    ''' Used, like the arrays above, stays Nothing until it is sized.
    ''' </summary>
    Private Used() As Integer
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmptyThisPlatoon As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmptyAllPlatoons As System.Windows.Forms.MenuItem
    Friend WithEvents btnEnter10 As System.Windows.Forms.Button
    Friend WithEvents btnEnter9 As System.Windows.Forms.Button
    Friend WithEvents btnEnter8 As System.Windows.Forms.Button
    Friend WithEvents btnEnter7 As System.Windows.Forms.Button
    Friend WithEvents btnEnter6 As System.Windows.Forms.Button
    Friend WithEvents btnEnter5 As System.Windows.Forms.Button
    Friend WithEvents btnEnter4 As System.Windows.Forms.Button
    Friend WithEvents btnEnter3 As System.Windows.Forms.Button
    Friend WithEvents btnEnter2 As System.Windows.Forms.Button
    Friend WithEvents btnEnter1 As System.Windows.Forms.Button
    Friend WithEvents btnEnter0 As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbBtnExit As System.Windows.Forms.ToolStripButton
    Private AddMan As Integer

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

End Class
