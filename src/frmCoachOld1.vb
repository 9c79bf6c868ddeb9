' Declares the state and controls of a Windows Forms window for editing a coach: name, default
' formations, situational play numbers, per-player run and reception frequencies, favourite and
' non-favourite formation lists, and record navigation. Formation codes and frequency arrays are
' Short fields shared by the form's methods, and each control is a WithEvents field, so
' Handles-clause handlers attach when the control is assigned. The constructor must build the
' controls before any handler can fire, and Dispose releases the component container before the
' base form. The VB alias lets code reach Microsoft.VisualBasic members through a VB prefix.
#Region "Imports"

Imports VB = Microsoft.VisualBasic

#End Region

Partial Public Class frmCoachOld1
    Inherits System.Windows.Forms.Form

#Region "Private Member Variables"
    ''' <summary>
    ''' Formation codes are Short and start at 0 until set; values read from a NumericUpDown or
    ''' ComboBox are not Short, so they need an explicit conversion under Option Strict.
    ''' </summary>
    Private OFormation As Short
    Private DFormation As Short
    ''' <summary>
    ''' A Dim in a class body declares a private field. An upper bound of 4 gives five Short slots,
    ''' indices 0 through 4, all starting at 0.
    ''' </summary>
    Dim Runner(4) As Short
    ''' <summary>
    ''' Upper bound 8 gives nine slots, indices 0 through 8.
    ''' </summary>
    Dim Receiver(8) As Short
    ''' <summary>
    ''' Favs and NotFavs each have upper bound 20, so 21 slots, indices 0 through 20; an index of 21
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Dim Favs(20) As Short
    Dim NotFavs(20) As Short
    'UPGRADE_NOTE: Know was upgraded to KnowIt.
    Private KnowIt As Boolean
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' MainMenu and MenuItem are the older WinForms menu classes; the menu appears only once it is
    ''' assigned to the form's Menu property.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDefense As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportCoach As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExportCoach As System.Windows.Forms.MenuItem
    Friend WithEvents txtCoachName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultDef As System.Windows.Forms.ComboBox
    Friend WithEvents cboDefaultOff As System.Windows.Forms.ComboBox
    Friend WithEvents cmdFileEnd As System.Windows.Forms.Button
    Friend WithEvents cmdFileBegin As System.Windows.Forms.Button
    ''' <summary>
    ''' A user can drag or click an HScrollBar only up to Maximum - LargeChange + 1; with Minimum 0,
    ''' Maximum 10 and LargeChange 5, the highest reachable Value is 6, though code may set up to
    ''' 10.
    ''' </summary>
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents lblRecord As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException, so progress must
    ''' be clamped to the range.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboQuickFind As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is Decimal, and assigning a value outside Minimum..Maximum throws
    ''' ArgumentOutOfRangeException, so loaded data must fit each control's range.
    ''' </summary>
    Friend WithEvents numLongYardageTied As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Four run-frequency label and number pairs are declared here and below, numbered 1 to 4.
    ''' </summary>
    Friend WithEvents lblRunFreq1 As System.Windows.Forms.Label
    Friend WithEvents numRunFreq1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A CheckedListBox keeps check state apart from selection; CheckedItems lists only the ticked
    ''' entries, while Items holds them all.
    ''' </summary>
    Friend WithEvents chkListFav As System.Windows.Forms.CheckedListBox
    Friend WithEvents cboFavFormations As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTeamName As System.Windows.Forms.TextBox
    Friend WithEvents btnHire As System.Windows.Forms.Button
    Friend WithEvents btnFire As System.Windows.Forms.Button
    Friend WithEvents numLongYardageAhead As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLongYardageBehind As System.Windows.Forms.NumericUpDown
    Friend WithEvents numShortYardageAhead As System.Windows.Forms.NumericUpDown
    Friend WithEvents numShortYardageBehind As System.Windows.Forms.NumericUpDown
    Friend WithEvents numShortYardageTied As System.Windows.Forms.NumericUpDown
    Friend WithEvents numOffenseStyle As System.Windows.Forms.NumericUpDown
    Friend WithEvents numThrowDeep As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' RadioButtons are mutually exclusive only among siblings in the same parent container, so
    ''' each pair acts as a single choice only if it shares a group box.
    ''' </summary>
    Friend WithEvents rdoSubstituteAsNeeded As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSubstituteFrequently As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDistributeKeyPlayers As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDistributeEveryone As System.Windows.Forms.RadioButton
    Friend WithEvents cboPlayerRunFreq As System.Windows.Forms.ComboBox
    Friend WithEvents lblRunFreq2 As System.Windows.Forms.Label
    Friend WithEvents lblRunFreq3 As System.Windows.Forms.Label
    Friend WithEvents lblRunFreq4 As System.Windows.Forms.Label
    Friend WithEvents numRunFreq2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRunFreq3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRunFreq4 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Eight reception-frequency number controls are declared across these lines, numbered 1 to 8,
    ''' matching lblRecFreq1 to lblRecFreq8.
    ''' </summary>
    Friend WithEvents numRecFreq2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRecFreq1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRecFreq4 As System.Windows.Forms.Label
    Friend WithEvents lblRecFreq3 As System.Windows.Forms.Label
    Friend WithEvents lblRecFreq2 As System.Windows.Forms.Label
    Friend WithEvents lblRecFreq1 As System.Windows.Forms.Label
    Friend WithEvents cboPlayerRecFreq As System.Windows.Forms.ComboBox
    Friend WithEvents lblRecFreq8 As System.Windows.Forms.Label
    Friend WithEvents lblRecFreq7 As System.Windows.Forms.Label
    Friend WithEvents lblRecFreq6 As System.Windows.Forms.Label
    Friend WithEvents lblRecFreq5 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSort As System.Windows.Forms.Button
    Friend WithEvents numRecFreq4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRecFreq3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRecFreq8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRecFreq7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRecFreq6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRecFreq5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboNotFavFormations As System.Windows.Forms.ComboBox
    Friend WithEvents chkListNotFav As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblCoach As System.Windows.Forms.Label
    Friend WithEvents numFavorite As System.Windows.Forms.NumericUpDown
    Friend WithEvents numNotFavorite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblTotalFav As System.Windows.Forms.Label
    Friend WithEvents lblTotalNonFav As System.Windows.Forms.Label
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms; on Cancel, FileName is not a
    ''' path the user chose.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' HelpProvider and ToolTip attach text to controls only through calls such as SetHelpString
    ''' and SetToolTip.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnExportFrequencies As System.Windows.Forms.Button
    Friend WithEvents btnImportFrequencies As System.Windows.Forms.Button
    Friend WithEvents btnClearFav As System.Windows.Forms.Button
    Friend WithEvents btnClearNotFav As System.Windows.Forms.Button

    ''' <summary>
    ''' InitializeComponent must run first; until a control is assigned its WithEvents field is
    ''' Nothing and no Handles-clause handler for it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call; from a finalizer it is False, and
        ' managed objects may already be finalized, so they are left alone.
        If disposing Then
            ' components stays Nothing when no component needs the container, so the check
            ' prevents a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever disposing is, so the Form always releases its window handle
        ' and child controls; skipping it would leak them.
        MyBase.Dispose(disposing)
    End Sub

End Class
