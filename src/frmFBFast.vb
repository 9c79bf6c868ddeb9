' Holds the fields, constructor and Dispose for a Windows Forms class that is split across partial
' files. It declares the controls, several XmlDocument objects, and Int16 and Int32 arrays and
' scalars that the rest of the class shares as its state. The control fields are declared without
' New, so each stays Nothing until code assigns it. The constructor runs InitializeComponent
' first. Dispose releases the component container only on an explicit dispose, then always hands
' off to the base Form.
Imports System.Xml
Imports RalroRa.FBDLL

Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class bind to these controls' events through
    ''' Handles clauses, and rebinds those handlers whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents grpYesNo As System.Windows.Forms.GroupBox
    Friend WithEvents rdoYesNo3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoYes As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStats As System.Windows.Forms.MenuItem
    Friend WithEvents lblDefAction As System.Windows.Forms.Label
    Friend WithEvents lblResult As System.Windows.Forms.TextBox
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents pb2 As System.Windows.Forms.ProgressBar
    Friend WithEvents pb3 As System.Windows.Forms.ProgressBar
    Friend WithEvents pb4 As System.Windows.Forms.ProgressBar
    Friend WithEvents pb5 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtTimer As System.Windows.Forms.TextBox
    Friend WithEvents lblGameNumber As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents btnQuarter As System.Windows.Forms.Button
    Friend WithEvents lblWeather As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents mnuViewInjuries As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Int16 counters overflow past 32767, so a timer must not count beyond that.
    ''' </summary>
    Dim TimerCounter As Int16
    Dim Timer2Counter As Int16
    Dim Timer3Counter As Int16
    ''' <summary>
    ''' Each XmlDocument is created along with the form, so these fields are never Nothing, though
    ''' they hold no nodes until something loads them.
    ''' </summary>
    Dim xmlZones As New XmlDocument

    ''' <summary>
    ''' Public, unlike the other documents, so code outside the form can read and replace these
    ''' statistics.
    ''' </summary>
    Public xmlStats As New XmlDocument
    Dim xmlVCoach As New XmlDocument
    Dim xmlHCoach As New XmlDocument
    Dim xmlPlatoon As New XmlDocument

    ''' <summary>
    ''' VB array bounds are upper indexes, so this array has 201 slots, indexed 0 to 200.
    ''' </summary>
    Dim PlayerList(200) As Int16

    ''' <summary>
    ''' With bounds 5, 3 and 4, the array is 6 by 4 by 5, or 120 Int16 values; the three arrays
    ''' below have the same shape.
    ''' </summary>
    Dim DefHForm(5, 3, 4) As Int16 '= first is DE1, second is down, third is r,f,p,g,m -- data is 2-coverage, 1-all men front,
    Dim DefVForm(5, 3, 4) As Int16 'up to 5 (plus) fronts
    Dim DefHCov(5, 3, 4) As Int16 '= first is DE1, second is down, third is r,f,p,g,m -- data is 2-coverage, 1-all men front,
    Dim DefVCov(5, 3, 4) As Int16 'up to 5 (plus) fronts

    ''' <summary>
    ''' This is 201 rows of 3 columns, so its first index lines up with PlayerList.
    ''' </summary>
    Dim PlayerUsage(200, 2) As Int16
    Dim MatchupTracker(7) As Int16

    Dim Weather(4) As Int16
    Dim HomeTeamWind As String
    Dim WindFactor As Int16

    Dim LastGameSaved As Int16

    Dim WeirdPlayPBP As String
    Dim PenaltyEnforcedKO As Int16
    Dim UseBeginS As Boolean
    Dim RunbackPenalty As Boolean
    Dim PenaltyNumber As String

    Dim CancelFlag As Boolean
    Dim TimesKickedOB As Int16
    Dim InjuryCount As Int16
    Dim InjuryTries As Int16
    Dim InjuryTypes(10) As Int16
    Dim PlayClock As Int16

    Dim OutOfBounds As Boolean
    Dim TrackCarrier As Int16
    Dim TrackCarrierCarries As Int16

    Dim PreviousTimeRemaining As Int16

    ''' <summary>
    ''' This is 57 by 7 by 3, or 1197 Int32 entries.
    ''' </summary>
    Dim DownSituationBrk(56, 6, 2) As Int32 '= marks whether or not a result, condition, conveter has been worked for the usestat
    '= first is usestat, down, position units (5 offense, 5 defense, 3 game control

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are disposed only when disposing is True, and components can be
        ' Nothing if nothing was ever added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form is always called, even when components is Nothing, so its own resources
        ' are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
