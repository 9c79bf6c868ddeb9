' Defines a Windows Forms window built from two stats text boxes, a web browser, menu and toolbar
' commands, status fields, and print, preview and page-setup dialogs, with fields holding an XML
' document, player names, print settings and team names. The constructor builds the controls
' through InitializeComponent, and Dispose releases the components container before the base form
' disposes itself. All controls are declared WithEvents, so event handlers can attach to them
' through Handles clauses.
Imports System.Collections.Generic
Imports System.Drawing.Printing
Partial Public Class frmStatsDisplayGame


    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and lays out the declared controls; until it runs, every
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, where disposing is
        ' True; on a finalizer pass they are left alone, as the standard dispose pattern requires.
        If disposing Then
            ' The container may be Nothing, so this check guards the Dispose call against a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's own handle and
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents txtStats As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTeamStats As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuRushing As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReceiving As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPassing As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPunting As System.Windows.Forms.MenuItem
    Friend WithEvents mnuKicking As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReturns As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlayCalls As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMatchupsOffense As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMatchupsDefense As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatsLog As System.Windows.Forms.MenuItem
    Friend WithEvents txtVisitor As System.Windows.Forms.Label
    Friend WithEvents txtHome As System.Windows.Forms.Label
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents mnuPrintSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGameReport As System.Windows.Forms.MenuItem
    Friend WithEvents txtStats2 As System.Windows.Forms.TextBox
    Friend WithEvents mnuResultNumbers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStacks As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDownDistance As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuInjuries As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbBtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbBtnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbBtnPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbBtnBox As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbBtnLog As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblInfo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblVisit As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblVScore As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblHome As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblHScore As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' A new XmlDocument has no root element, so it holds nothing until content is loaded into it.
    ''' </summary>
    Dim xmlStats As New System.Xml.XmlDocument

    ''' <summary>
    ''' An upper bound of 200 gives 201 slots, indexed 0 through 200.
    ''' </summary>
    Dim PlayerNames(200) As String
    ''' <summary>
    ''' A new PageSettings starts from the default printer's settings.
    ''' </summary>
    Dim PrintPageSettings As New System.Drawing.Printing.PageSettings
    Dim StringToPrint As String
    ''' <summary>
    ''' Courier New is fixed-width, so every character takes the same width on the printed page.
    ''' </summary>
    Dim PrintFont As New Font("Courier New", 7.5F)

    ''' <summary>
    ''' Both team names start as empty strings rather than Nothing, so string operations on them do
    ''' not fail.
    ''' </summary>
    Dim HomeTeamS As String = ""
    Dim VisitTeamS As String = ""

End Class
