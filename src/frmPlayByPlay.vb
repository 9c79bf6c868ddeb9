' Declares one part of a partial Windows Forms form class that holds the form's control fields,
' its constructor and its disposal logic, plus a few private fields for holding an XML document
' and a position within it. The constructor chains to the Form base and then calls
' InitializeComponent, so the WithEvents control fields are only usable after that call returns.
' Dispose releases the components container before handing off to the Form base class. The five
' fields at the end are private, so any member of the class, in whichever partial declaration it
' appears, shares them.
Imports System.Xml

Partial Public Class frmPlayByPlay
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Order matters here: the base Form is built first, then the instance field initializers run
    ''' (so xmlPBP already exists), and only then InitializeComponent; any code touching a control
    ''' field must come after that call, since a WithEvents field holds Nothing until it is
    ''' assigned.
    ''' </summary>
    Public Sub New()
        ' MyBase.New must be the first statement of a derived constructor in Visual Basic, so the
        ' Form's window state exists before any control setup runs.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True for an explicit Dispose call and False when the finalizer runs;
        ' managed objects such as the components container are only touched in the True case,
        ' because during finalization they may already have been collected.
        If disposing Then
            ' The Nothing check avoids a NullReferenceException when the components container was
            ' never assigned.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever the value of disposing, so the Form always gets to release
        ' its own resources even when the components block is skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring a control WithEvents lets any handler with a Handles clause naming it be wired to
    ''' the new object automatically each time the field is assigned, and unwired from the old one.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' mnuCopy, mnuPaste, mnuCut and mnuUndo are MenuItem objects of the older menu model, while
    ''' the matching ToolStripButton fields below belong to the newer ToolStrip model; each object
    ''' raises its own Click event, so a command offered in both places responds in both only if a
    ''' handler lists both in its Handles clause.
    ''' </summary>
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoSpeedRun As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPowerRun As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDraw As System.Windows.Forms.RadioButton
    Friend WithEvents rdoScreenPass As System.Windows.Forms.RadioButton
    Friend WithEvents rdoShortPass As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMediumPass As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLongPass As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPTReturn As System.Windows.Forms.RadioButton
    Friend WithEvents rdoKOReturn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Field declaration order has no effect on layout or tab order in Windows Forms; rdoField6
    ''' down to rdoField1 appear in descending order here, but position and tab order come from the
    ''' property values assigned to each control.
    ''' </summary>
    Friend WithEvents rdoField6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoField5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoField4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoField3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoField2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoField1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoRun1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun7 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun8 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun9 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRun10 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoPass10 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass9 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass8 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass7 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPass1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' rdoPass11 is declared after rdoPass1, so any code relating these buttons to a number has to
    ''' go by the field name and not by declaration position.
    ''' </summary>
    Friend WithEvents rdoPass11 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoSpeed2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSpeed3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSpeed1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoScore1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoScore3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoScore2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoScore5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoScore4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPBP As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFileEnd As System.Windows.Forms.Button
    Friend WithEvents btnFileBegin As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblRecord As System.Windows.Forms.Label
    Friend WithEvents txtWeird As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    ''' <summary>
    ''' A HelpProvider only supplies help for the controls it has been given help settings for,
    ''' through its Set methods.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents rdoAnyPass As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAnyRun As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoReturn3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReturn4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReturn0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReturn2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReturn1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReturn5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReturn6 As System.Windows.Forms.RadioButton
    Friend WithEvents txtTest As System.Windows.Forms.TextBox
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtContributor As System.Windows.Forms.TextBox
    Friend WithEvents txtIdentifier As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuXMLNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuXMLOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuXMLView As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The file dialogs are kept as fields, so settings such as the chosen file name stay on the
    ''' same object between one showing and the next.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents grpXML As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblXMLPlayType As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblXMLResult As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtXMLPBP As System.Windows.Forms.TextBox
    Friend WithEvents txtXMLIdentifier As System.Windows.Forms.TextBox
    Friend WithEvents txtXMLContributor As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A single ToolTip component can serve many controls, each through its own SetToolTip entry.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnXMLLast As System.Windows.Forms.Button
    Friend WithEvents btnXMLFirst As System.Windows.Forms.Button
    Friend WithEvents btnXMLNext As System.Windows.Forms.Button
    Friend WithEvents btnXMLPrev As System.Windows.Forms.Button
    Friend WithEvents lblXML As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtXMLStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents btnIdentifier As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbBtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents UndoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuUndo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' A CheckBox, unlike the radio buttons, toggles on its own and never clears other controls in
    ''' its container when checked.
    ''' </summary>
    Friend WithEvents chkOutOfBounds As System.Windows.Forms.CheckBox


#End Region
    ''' <summary>
    ''' Created by a field initializer, so the document object exists as soon as the constructor has
    ''' called MyBase.New; until something is loaded into it, it has no root element and
    ''' DocumentElement returns Nothing.
    ''' </summary>
    Private xmlPBP As New Xml.XmlDocument
    ''' <summary>
    ''' An uninitialized String field holds Nothing rather than an empty string, so a test such as
    ''' xmlPBPFile.Length would throw until the field is assigned, while xmlPBPFile = "" would be
    ''' True because Visual Basic compares Nothing equal to an empty string.
    ''' </summary>
    Private xmlPBPFile As String
    ''' <summary>
    ''' A Short spans -32768 to 32767; with Visual Basic's default integer overflow checking, adding
    ''' 1 to a value of 32767 raises an OverflowException instead of wrapping around, so this
    ''' counter cannot go past that limit.
    ''' </summary>
    Private XMLCurrentPBP As Short
    ''' <summary>
    ''' Starts at 0, the same as XMLCurrentPBP, so a comparison between the two reads as equal
    ''' before either is assigned.
    ''' </summary>
    Private XMLLastPBP As Short
    ''' <summary>
    ''' A Boolean field starts as False until it is assigned.
    ''' </summary>
    Private xmlPBPWeb As Boolean

End Class
