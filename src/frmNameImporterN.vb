' Declares one part of a Windows Forms class: compile-time switches, the fields that hold
' spreadsheet and player data between event handlers, the designer-managed controls and menu
' items, and the construction and disposal plumbing. The constructor must run InitializeComponent
' before any control field is used, because the WithEvents fields stay Nothing until then. Dispose
' releases the components container only when called with disposing set to True, then always hands
' off to the base Form. UNIVERSAL is a compile-time constant, so the fields under its block exist
' only in builds where it equals 1.
#Const ALT = 0
'Universal option: if set to 1, real column number will be used, if 0 only 3 BoxScore columns are read: FirstName, LastName, Position
#Const UNIVERSAL = 1
Partial Public Class frmNameImporter
    Inherits System.Windows.Forms.Form
    Private SSNum As Integer     'Number of lines in Spreadsheet
    Private SSFile As String    'Name of CSV file to Open
#If UNIVERSAL = 1 Then
    ''' <summary>
    ''' StatsCount and Records are compiled in only while UNIVERSAL is 1, so any code that refers to
    ''' them must sit under the same condition or the build fails when UNIVERSAL is set to 0.
    ''' </summary>
    Private StatsCount As Short
    Private Records As Short    ' # of players: used to insert delimiters from file after records number
#End If
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbBtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tbBtnOpenCSV As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbBtnImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtFoundLabels As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A VB array declared with (300) has upper bound 300, so each of these holds 301 elements
    ''' indexed 0 to 300, and StatsNumber and StatsFound share that range index for index.
    ''' </summary>
    Private StatsNumber(300) As Short, StatsFound(300) As Boolean
    Friend WithEvents chkAddNewPlayers As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' By the same rule, TempNames spans 0 to 3000 and each player array spans 0 to 5000, fixed in
    ''' size when the form is created, and an index past the bound raises IndexOutOfRangeException.
    ''' </summary>
    Private TempNames(3000) As String, PlayerList(5000) As String, PlayerListInitials(5000) As String, PlayerRetroList(5000) As String
    Friend WithEvents chkAddNewData As System.Windows.Forms.CheckBox
    Friend WithEvents txLblFileName As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Field initializers run before the rest of the constructor body, so this is False on every
    ''' new form instance.
    ''' </summary>
    Private TeamStatsFound As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components is Nothing unless something assigns it, and this check avoids a
            ' NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base Form always gets its own cleanup
        ' call.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These MainMenu and MenuItem fields sit alongside the ToolStrip controls declared above, and
    ''' WithEvents lets Handles clauses in other parts of the class attach to either set.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectNone As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTransfer As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents List1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents List2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents List3 As System.Windows.Forms.CheckedListBox
    Friend WithEvents List4 As System.Windows.Forms.CheckedListBox
    Friend WithEvents List5 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents List6 As System.Windows.Forms.CheckedListBox
    Friend WithEvents List7 As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFirstName As System.Windows.Forms.CheckBox
    Friend WithEvents chkLastName As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition As System.Windows.Forms.CheckBox
    Friend WithEvents chkUniform As System.Windows.Forms.CheckBox
    Friend WithEvents chkBirth As System.Windows.Forms.CheckBox
    Friend WithEvents chkNFL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuOpenCSVShort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenCSVUniversal As System.Windows.Forms.MenuItem
    Friend WithEvents List8 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtGames As System.Windows.Forms.TextBox
    Friend WithEvents chkInjury As System.Windows.Forms.CheckBox
    Friend WithEvents List9 As System.Windows.Forms.CheckedListBox
End Class
