' Declares the controls of a game options dialog as form fields. Radio buttons offer fixed
' choices, such as a kickoff setting, two-point option, field goal placement, goal posts,
' play-by-play detail, month, fatigue, weather and a coach for each side. Check boxes and numeric
' up-down boxes cover offensive and defensive penalties. Option Strict Off lets code on this form
' use late binding and implicit narrowing conversions. The WithEvents declarations let Handles
' clauses elsewhere in the partial class attach event handlers to these controls.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmGameOptions
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' MainMenu is the older Windows Forms menu class. It is attached through the form's Menu
    ''' property rather than being added to a Controls collection.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A RadioButton is exclusive only with its sibling radio buttons in the same container. So the
    ''' GroupBox or tab each one is added to decides which choices clear each other when one is
    ''' picked.
    ''' </summary>
    Friend WithEvents rdoKO30 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoKO35 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoKO40 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo2PtNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdo2PtYes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFG20 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFGLOS As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFGSpot As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoGoalPostsGoalLine As System.Windows.Forms.RadioButton
    Friend WithEvents rdoGoalPostsBack As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoPBPNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPBPMinimal As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A single ToolTip component serves every control. Each tip is registered per control with
    ''' SetToolTip instead of being set as a control property.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoMonthNov As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMonthOct As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMonthSep As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMonthAug As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMonthDec As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMonthJan As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFatigueOff As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFatigueOn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoWeatherOff As System.Windows.Forms.RadioButton
    Friend WithEvents rdoWeatherOn As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' There are seven visitor coach choices here and seven matching home choices below. Each set
    ''' stays exclusive only if it shares one container, presumably grpVisitor or grpHome, apart
    ''' from the other set.
    ''' </summary>
    Friend WithEvents rdoVCoachHuman As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVCoachPre As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVCoachExport As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVCoachBud As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVCoachJohn As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVCoachChuck As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVCoachTom As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHCoachTom As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHCoachChuck As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHCoachJohn As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHCoachBud As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHCoachExport As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHCoachHuman As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHCoachPre As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' ShowDialog returns a DialogResult. The chosen path in FileName should be read only when the
    ''' result is OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' A button closes a modal form on its own only if its DialogResult is set, or if it is the
    ''' form's AcceptButton and a handler closes the form.
    ''' </summary>
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpVisitor As System.Windows.Forms.GroupBox
    Friend WithEvents grpHome As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Controls on an unselected TabPage still exist and keep their values, so options on both
    ''' pages can be read at any time.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum. Under Option Strict Off,
    ''' assigning it to an Integer converts implicitly and can throw if the value does not fit.
    ''' </summary>
    Friend WithEvents numOHolding As System.Windows.Forms.NumericUpDown
    Friend WithEvents numOFalseStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents numOPassInterference As System.Windows.Forms.NumericUpDown
    Friend WithEvents numODelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents numOPersonalFoul As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' CheckBox.Checked is a Boolean. A check box can sit next to a numeric box of the same penalty
    ''' name, but nothing here links the two. Any enabling of one by the other has to be coded in
    ''' handlers.
    ''' </summary>
    Friend WithEvents chkOHolding As System.Windows.Forms.CheckBox
    Friend WithEvents chkOFalseStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkOPassInterference As System.Windows.Forms.CheckBox
    Friend WithEvents chkODelay As System.Windows.Forms.CheckBox
    Friend WithEvents chkOGrounding As System.Windows.Forms.CheckBox
    Friend WithEvents chkOPersonalFoul As System.Windows.Forms.CheckBox
    Friend WithEvents chkDPersonalFoul As System.Windows.Forms.CheckBox
    Friend WithEvents chkDFaceMaskMinor As System.Windows.Forms.CheckBox
    Friend WithEvents chkDTooManyMen As System.Windows.Forms.CheckBox
    Friend WithEvents chkDPassInterference As System.Windows.Forms.CheckBox
    Friend WithEvents chkDOffsides As System.Windows.Forms.CheckBox
    Friend WithEvents chkDHolding As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' The defensive penalty values follow the same Decimal rules as the offensive ones above.
    ''' </summary>
    Friend WithEvents numDPersonalFoul As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents numDFaceMaskMinor As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Label15 is the last designer field declared. A new control needs a field like these before
    ''' the designer code can create it and add it to a container.
    ''' </summary>
    Friend WithEvents Label15 As System.Windows.Forms.Label

#End Region

#Region " Windows Form Factory generated member variables "

#End Region

End Class
