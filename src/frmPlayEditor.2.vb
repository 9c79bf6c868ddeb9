Imports System.IO
Imports System.Xml
Imports System.Xml.XPath

Partial Public Class frmPlayEditor
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayEditor))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuXMLPlayFile = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOffPlayer1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtOffRating1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDefRating1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDefPlayer1 = New System.Windows.Forms.TextBox()
        Me.txtDefRating2 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer2 = New System.Windows.Forms.TextBox()
        Me.txtOffRating2 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDefRating3 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer3 = New System.Windows.Forms.TextBox()
        Me.txtOffRating3 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDefRating4 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer4 = New System.Windows.Forms.TextBox()
        Me.txtOffRating4 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDefRating5 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer5 = New System.Windows.Forms.TextBox()
        Me.txtOffRating5 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer5 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDefRating6 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer6 = New System.Windows.Forms.TextBox()
        Me.txtOffRating6 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer6 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDefRating7 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer7 = New System.Windows.Forms.TextBox()
        Me.txtOffRating7 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDefRating8 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer8 = New System.Windows.Forms.TextBox()
        Me.txtOffRating8 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer8 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDefRating9 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer9 = New System.Windows.Forms.TextBox()
        Me.txtOffRating9 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer9 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDefRating10 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer10 = New System.Windows.Forms.TextBox()
        Me.txtOffRating10 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer10 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDefRating20 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer20 = New System.Windows.Forms.TextBox()
        Me.txtOffRating20 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer20 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDefRating19 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer19 = New System.Windows.Forms.TextBox()
        Me.txtOffRating19 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer19 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDefRating18 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer18 = New System.Windows.Forms.TextBox()
        Me.txtOffRating18 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer18 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDefRating17 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer17 = New System.Windows.Forms.TextBox()
        Me.txtOffRating17 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer17 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDefRating16 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer16 = New System.Windows.Forms.TextBox()
        Me.txtOffRating16 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer16 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDefRating15 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer15 = New System.Windows.Forms.TextBox()
        Me.txtOffRating15 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer15 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDefRating14 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer14 = New System.Windows.Forms.TextBox()
        Me.txtOffRating14 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer14 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDefRating13 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer13 = New System.Windows.Forms.TextBox()
        Me.txtOffRating13 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer13 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDefRating12 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer12 = New System.Windows.Forms.TextBox()
        Me.txtOffRating12 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer12 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDefRating11 = New System.Windows.Forms.TextBox()
        Me.txtDefPlayer11 = New System.Windows.Forms.TextBox()
        Me.txtOffRating11 = New System.Windows.Forms.TextBox()
        Me.txtOffPlayer11 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtPlayType = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtLine1 = New System.Windows.Forms.TextBox()
        Me.picIllustration = New System.Windows.Forms.PictureBox()
        Me.lblIllustrationPath = New System.Windows.Forms.Label()
        Me.txtBallCarrier20 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier19 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier18 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier17 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier16 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier15 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier14 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier13 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier12 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier11 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier10 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier9 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier8 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier7 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier6 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier5 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier4 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier3 = New System.Windows.Forms.TextBox()
        Me.txtBallCarrier2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtBallCarrier1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cmdFileEnd = New System.Windows.Forms.Button()
        Me.cmdFileBegin = New System.Windows.Forms.Button()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.lblRecord = New System.Windows.Forms.Label()
        Me.txtLocFB2 = New System.Windows.Forms.TextBox()
        Me.txtLocFB1 = New System.Windows.Forms.TextBox()
        Me.txtLocTE2 = New System.Windows.Forms.TextBox()
        Me.txtLocFL2 = New System.Windows.Forms.TextBox()
        Me.txtLocSE2 = New System.Windows.Forms.TextBox()
        Me.txtLocQB2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtLocTE1 = New System.Windows.Forms.TextBox()
        Me.txtLocFL1 = New System.Windows.Forms.TextBox()
        Me.txtLocSE1 = New System.Windows.Forms.TextBox()
        Me.txtLocQB1 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtLocHB2 = New System.Windows.Forms.TextBox()
        Me.txtLocHB1 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtMotionLoc = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtMotionMan = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.chkAllowEditing = New System.Windows.Forms.CheckBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.lblFormation = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.picIllustration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.MenuItem2})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuXMLPlayFile, Me.MenuItem4, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuXMLPlayFile
        '
        Me.mnuXMLPlayFile.Index = 0
        Me.mnuXMLPlayFile.Text = "Create XML Play File"
        Me.mnuXMLPlayFile.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        Me.MenuItem4.Visible = False
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        Me.MenuItem2.Text = ""
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOffPlayer1
        '
        Me.txtOffPlayer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer1.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer1.Location = New System.Drawing.Point(54, 78)
        Me.txtOffPlayer1.Name = "txtOffPlayer1"
        Me.txtOffPlayer1.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(54, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Offensive Player"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(155, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 25)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Offensive Rating"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtOffRating1
        '
        Me.txtOffRating1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating1.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating1.Location = New System.Drawing.Point(155, 78)
        Me.txtOffRating1.Name = "txtOffRating1"
        Me.txtOffRating1.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating1.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(357, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 25)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Defensive Rating"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtDefRating1
        '
        Me.txtDefRating1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating1.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating1.Location = New System.Drawing.Point(357, 78)
        Me.txtDefRating1.Name = "txtDefRating1"
        Me.txtDefRating1.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating1.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(256, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 25)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Defensive Zone"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtDefPlayer1
        '
        Me.txtDefPlayer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer1.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer1.Location = New System.Drawing.Point(256, 78)
        Me.txtDefPlayer1.Name = "txtDefPlayer1"
        Me.txtDefPlayer1.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer1.TabIndex = 5
        '
        'txtDefRating2
        '
        Me.txtDefRating2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating2.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating2.Location = New System.Drawing.Point(357, 103)
        Me.txtDefRating2.Name = "txtDefRating2"
        Me.txtDefRating2.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating2.TabIndex = 13
        '
        'txtDefPlayer2
        '
        Me.txtDefPlayer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer2.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer2.Location = New System.Drawing.Point(256, 103)
        Me.txtDefPlayer2.Name = "txtDefPlayer2"
        Me.txtDefPlayer2.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer2.TabIndex = 12
        '
        'txtOffRating2
        '
        Me.txtOffRating2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating2.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating2.Location = New System.Drawing.Point(155, 103)
        Me.txtOffRating2.Name = "txtOffRating2"
        Me.txtOffRating2.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating2.TabIndex = 11
        '
        'txtOffPlayer2
        '
        Me.txtOffPlayer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer2.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer2.Location = New System.Drawing.Point(54, 103)
        Me.txtOffPlayer2.Name = "txtOffPlayer2"
        Me.txtOffPlayer2.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 25)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating3
        '
        Me.txtDefRating3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating3.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating3.Location = New System.Drawing.Point(357, 128)
        Me.txtDefRating3.Name = "txtDefRating3"
        Me.txtDefRating3.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating3.TabIndex = 18
        '
        'txtDefPlayer3
        '
        Me.txtDefPlayer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer3.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer3.Location = New System.Drawing.Point(256, 128)
        Me.txtDefPlayer3.Name = "txtDefPlayer3"
        Me.txtDefPlayer3.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer3.TabIndex = 17
        '
        'txtOffRating3
        '
        Me.txtOffRating3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating3.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating3.Location = New System.Drawing.Point(155, 128)
        Me.txtOffRating3.Name = "txtOffRating3"
        Me.txtOffRating3.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating3.TabIndex = 16
        '
        'txtOffPlayer3
        '
        Me.txtOffPlayer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer3.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer3.Location = New System.Drawing.Point(54, 128)
        Me.txtOffPlayer3.Name = "txtOffPlayer3"
        Me.txtOffPlayer3.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer3.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 25)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating4
        '
        Me.txtDefRating4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating4.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating4.Location = New System.Drawing.Point(357, 153)
        Me.txtDefRating4.Name = "txtDefRating4"
        Me.txtDefRating4.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating4.TabIndex = 23
        '
        'txtDefPlayer4
        '
        Me.txtDefPlayer4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer4.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer4.Location = New System.Drawing.Point(256, 153)
        Me.txtDefPlayer4.Name = "txtDefPlayer4"
        Me.txtDefPlayer4.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer4.TabIndex = 22
        '
        'txtOffRating4
        '
        Me.txtOffRating4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating4.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating4.Location = New System.Drawing.Point(155, 153)
        Me.txtOffRating4.Name = "txtOffRating4"
        Me.txtOffRating4.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating4.TabIndex = 21
        '
        'txtOffPlayer4
        '
        Me.txtOffPlayer4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer4.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer4.Location = New System.Drawing.Point(54, 153)
        Me.txtOffPlayer4.Name = "txtOffPlayer4"
        Me.txtOffPlayer4.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer4.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 25)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "4"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating5
        '
        Me.txtDefRating5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating5.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating5.Location = New System.Drawing.Point(357, 178)
        Me.txtDefRating5.Name = "txtDefRating5"
        Me.txtDefRating5.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating5.TabIndex = 28
        '
        'txtDefPlayer5
        '
        Me.txtDefPlayer5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer5.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer5.Location = New System.Drawing.Point(256, 178)
        Me.txtDefPlayer5.Name = "txtDefPlayer5"
        Me.txtDefPlayer5.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer5.TabIndex = 27
        '
        'txtOffRating5
        '
        Me.txtOffRating5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating5.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating5.Location = New System.Drawing.Point(155, 178)
        Me.txtOffRating5.Name = "txtOffRating5"
        Me.txtOffRating5.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating5.TabIndex = 26
        '
        'txtOffPlayer5
        '
        Me.txtOffPlayer5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer5.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer5.Location = New System.Drawing.Point(54, 178)
        Me.txtOffPlayer5.Name = "txtOffPlayer5"
        Me.txtOffPlayer5.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer5.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 25)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "5"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating6
        '
        Me.txtDefRating6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating6.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating6.Location = New System.Drawing.Point(357, 203)
        Me.txtDefRating6.Name = "txtDefRating6"
        Me.txtDefRating6.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating6.TabIndex = 33
        '
        'txtDefPlayer6
        '
        Me.txtDefPlayer6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer6.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer6.Location = New System.Drawing.Point(256, 203)
        Me.txtDefPlayer6.Name = "txtDefPlayer6"
        Me.txtDefPlayer6.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer6.TabIndex = 32
        '
        'txtOffRating6
        '
        Me.txtOffRating6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating6.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating6.Location = New System.Drawing.Point(155, 203)
        Me.txtOffRating6.Name = "txtOffRating6"
        Me.txtOffRating6.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating6.TabIndex = 31
        '
        'txtOffPlayer6
        '
        Me.txtOffPlayer6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer6.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer6.Location = New System.Drawing.Point(54, 203)
        Me.txtOffPlayer6.Name = "txtOffPlayer6"
        Me.txtOffPlayer6.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer6.TabIndex = 30
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 25)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "6"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating7
        '
        Me.txtDefRating7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating7.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating7.Location = New System.Drawing.Point(357, 228)
        Me.txtDefRating7.Name = "txtDefRating7"
        Me.txtDefRating7.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating7.TabIndex = 38
        '
        'txtDefPlayer7
        '
        Me.txtDefPlayer7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer7.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer7.Location = New System.Drawing.Point(256, 228)
        Me.txtDefPlayer7.Name = "txtDefPlayer7"
        Me.txtDefPlayer7.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer7.TabIndex = 37
        '
        'txtOffRating7
        '
        Me.txtOffRating7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating7.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating7.Location = New System.Drawing.Point(155, 228)
        Me.txtOffRating7.Name = "txtOffRating7"
        Me.txtOffRating7.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating7.TabIndex = 36
        '
        'txtOffPlayer7
        '
        Me.txtOffPlayer7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer7.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer7.Location = New System.Drawing.Point(54, 228)
        Me.txtOffPlayer7.Name = "txtOffPlayer7"
        Me.txtOffPlayer7.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer7.TabIndex = 35
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 225)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 25)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "7"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating8
        '
        Me.txtDefRating8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating8.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating8.Location = New System.Drawing.Point(357, 253)
        Me.txtDefRating8.Name = "txtDefRating8"
        Me.txtDefRating8.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating8.TabIndex = 43
        '
        'txtDefPlayer8
        '
        Me.txtDefPlayer8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer8.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer8.Location = New System.Drawing.Point(256, 253)
        Me.txtDefPlayer8.Name = "txtDefPlayer8"
        Me.txtDefPlayer8.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer8.TabIndex = 42
        '
        'txtOffRating8
        '
        Me.txtOffRating8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating8.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating8.Location = New System.Drawing.Point(155, 253)
        Me.txtOffRating8.Name = "txtOffRating8"
        Me.txtOffRating8.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating8.TabIndex = 41
        '
        'txtOffPlayer8
        '
        Me.txtOffPlayer8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer8.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer8.Location = New System.Drawing.Point(54, 253)
        Me.txtOffPlayer8.Name = "txtOffPlayer8"
        Me.txtOffPlayer8.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer8.TabIndex = 40
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 250)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 25)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "8"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating9
        '
        Me.txtDefRating9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating9.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating9.Location = New System.Drawing.Point(357, 278)
        Me.txtDefRating9.Name = "txtDefRating9"
        Me.txtDefRating9.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating9.TabIndex = 48
        '
        'txtDefPlayer9
        '
        Me.txtDefPlayer9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer9.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer9.Location = New System.Drawing.Point(256, 278)
        Me.txtDefPlayer9.Name = "txtDefPlayer9"
        Me.txtDefPlayer9.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer9.TabIndex = 47
        '
        'txtOffRating9
        '
        Me.txtOffRating9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating9.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating9.Location = New System.Drawing.Point(155, 278)
        Me.txtOffRating9.Name = "txtOffRating9"
        Me.txtOffRating9.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating9.TabIndex = 46
        '
        'txtOffPlayer9
        '
        Me.txtOffPlayer9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer9.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer9.Location = New System.Drawing.Point(54, 278)
        Me.txtOffPlayer9.Name = "txtOffPlayer9"
        Me.txtOffPlayer9.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer9.TabIndex = 45
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 275)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 25)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "9"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating10
        '
        Me.txtDefRating10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating10.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating10.Location = New System.Drawing.Point(357, 303)
        Me.txtDefRating10.Name = "txtDefRating10"
        Me.txtDefRating10.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating10.TabIndex = 53
        '
        'txtDefPlayer10
        '
        Me.txtDefPlayer10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer10.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer10.Location = New System.Drawing.Point(256, 303)
        Me.txtDefPlayer10.Name = "txtDefPlayer10"
        Me.txtDefPlayer10.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer10.TabIndex = 52
        '
        'txtOffRating10
        '
        Me.txtOffRating10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating10.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating10.Location = New System.Drawing.Point(155, 303)
        Me.txtOffRating10.Name = "txtOffRating10"
        Me.txtOffRating10.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating10.TabIndex = 51
        '
        'txtOffPlayer10
        '
        Me.txtOffPlayer10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer10.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer10.Location = New System.Drawing.Point(54, 303)
        Me.txtOffPlayer10.Name = "txtOffPlayer10"
        Me.txtOffPlayer10.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer10.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 300)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 25)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "10"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating20
        '
        Me.txtDefRating20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating20.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating20.Location = New System.Drawing.Point(357, 553)
        Me.txtDefRating20.Name = "txtDefRating20"
        Me.txtDefRating20.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating20.TabIndex = 103
        '
        'txtDefPlayer20
        '
        Me.txtDefPlayer20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer20.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer20.Location = New System.Drawing.Point(256, 553)
        Me.txtDefPlayer20.Name = "txtDefPlayer20"
        Me.txtDefPlayer20.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer20.TabIndex = 102
        '
        'txtOffRating20
        '
        Me.txtOffRating20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating20.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating20.Location = New System.Drawing.Point(155, 553)
        Me.txtOffRating20.Name = "txtOffRating20"
        Me.txtOffRating20.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating20.TabIndex = 101
        '
        'txtOffPlayer20
        '
        Me.txtOffPlayer20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer20.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer20.Location = New System.Drawing.Point(54, 553)
        Me.txtOffPlayer20.Name = "txtOffPlayer20"
        Me.txtOffPlayer20.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer20.TabIndex = 100
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 550)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 25)
        Me.Label15.TabIndex = 99
        Me.Label15.Text = "20"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating19
        '
        Me.txtDefRating19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating19.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating19.Location = New System.Drawing.Point(357, 528)
        Me.txtDefRating19.Name = "txtDefRating19"
        Me.txtDefRating19.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating19.TabIndex = 98
        '
        'txtDefPlayer19
        '
        Me.txtDefPlayer19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer19.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer19.Location = New System.Drawing.Point(256, 528)
        Me.txtDefPlayer19.Name = "txtDefPlayer19"
        Me.txtDefPlayer19.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer19.TabIndex = 97
        '
        'txtOffRating19
        '
        Me.txtOffRating19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating19.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating19.Location = New System.Drawing.Point(155, 528)
        Me.txtOffRating19.Name = "txtOffRating19"
        Me.txtOffRating19.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating19.TabIndex = 96
        '
        'txtOffPlayer19
        '
        Me.txtOffPlayer19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer19.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer19.Location = New System.Drawing.Point(54, 528)
        Me.txtOffPlayer19.Name = "txtOffPlayer19"
        Me.txtOffPlayer19.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer19.TabIndex = 95
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 525)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 25)
        Me.Label16.TabIndex = 94
        Me.Label16.Text = "19"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating18
        '
        Me.txtDefRating18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating18.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating18.Location = New System.Drawing.Point(357, 503)
        Me.txtDefRating18.Name = "txtDefRating18"
        Me.txtDefRating18.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating18.TabIndex = 93
        '
        'txtDefPlayer18
        '
        Me.txtDefPlayer18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer18.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer18.Location = New System.Drawing.Point(256, 503)
        Me.txtDefPlayer18.Name = "txtDefPlayer18"
        Me.txtDefPlayer18.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer18.TabIndex = 92
        '
        'txtOffRating18
        '
        Me.txtOffRating18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating18.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating18.Location = New System.Drawing.Point(155, 503)
        Me.txtOffRating18.Name = "txtOffRating18"
        Me.txtOffRating18.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating18.TabIndex = 91
        '
        'txtOffPlayer18
        '
        Me.txtOffPlayer18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer18.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer18.Location = New System.Drawing.Point(54, 503)
        Me.txtOffPlayer18.Name = "txtOffPlayer18"
        Me.txtOffPlayer18.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer18.TabIndex = 90
        '
        'Label17
        '
        Me.Label17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 500)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 25)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "18"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating17
        '
        Me.txtDefRating17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating17.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating17.Location = New System.Drawing.Point(357, 478)
        Me.txtDefRating17.Name = "txtDefRating17"
        Me.txtDefRating17.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating17.TabIndex = 88
        '
        'txtDefPlayer17
        '
        Me.txtDefPlayer17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer17.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer17.Location = New System.Drawing.Point(256, 478)
        Me.txtDefPlayer17.Name = "txtDefPlayer17"
        Me.txtDefPlayer17.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer17.TabIndex = 87
        '
        'txtOffRating17
        '
        Me.txtOffRating17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating17.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating17.Location = New System.Drawing.Point(155, 478)
        Me.txtOffRating17.Name = "txtOffRating17"
        Me.txtOffRating17.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating17.TabIndex = 86
        '
        'txtOffPlayer17
        '
        Me.txtOffPlayer17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer17.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer17.Location = New System.Drawing.Point(54, 478)
        Me.txtOffPlayer17.Name = "txtOffPlayer17"
        Me.txtOffPlayer17.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer17.TabIndex = 85
        '
        'Label18
        '
        Me.Label18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 475)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 25)
        Me.Label18.TabIndex = 84
        Me.Label18.Text = "17"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating16
        '
        Me.txtDefRating16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating16.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating16.Location = New System.Drawing.Point(357, 453)
        Me.txtDefRating16.Name = "txtDefRating16"
        Me.txtDefRating16.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating16.TabIndex = 83
        '
        'txtDefPlayer16
        '
        Me.txtDefPlayer16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer16.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer16.Location = New System.Drawing.Point(256, 453)
        Me.txtDefPlayer16.Name = "txtDefPlayer16"
        Me.txtDefPlayer16.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer16.TabIndex = 82
        '
        'txtOffRating16
        '
        Me.txtOffRating16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating16.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating16.Location = New System.Drawing.Point(155, 453)
        Me.txtOffRating16.Name = "txtOffRating16"
        Me.txtOffRating16.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating16.TabIndex = 81
        '
        'txtOffPlayer16
        '
        Me.txtOffPlayer16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer16.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer16.Location = New System.Drawing.Point(54, 453)
        Me.txtOffPlayer16.Name = "txtOffPlayer16"
        Me.txtOffPlayer16.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer16.TabIndex = 80
        '
        'Label19
        '
        Me.Label19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 450)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 25)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "16"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating15
        '
        Me.txtDefRating15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating15.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating15.Location = New System.Drawing.Point(357, 428)
        Me.txtDefRating15.Name = "txtDefRating15"
        Me.txtDefRating15.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating15.TabIndex = 78
        '
        'txtDefPlayer15
        '
        Me.txtDefPlayer15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer15.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer15.Location = New System.Drawing.Point(256, 428)
        Me.txtDefPlayer15.Name = "txtDefPlayer15"
        Me.txtDefPlayer15.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer15.TabIndex = 77
        '
        'txtOffRating15
        '
        Me.txtOffRating15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating15.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating15.Location = New System.Drawing.Point(155, 428)
        Me.txtOffRating15.Name = "txtOffRating15"
        Me.txtOffRating15.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating15.TabIndex = 76
        '
        'txtOffPlayer15
        '
        Me.txtOffPlayer15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer15.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer15.Location = New System.Drawing.Point(54, 428)
        Me.txtOffPlayer15.Name = "txtOffPlayer15"
        Me.txtOffPlayer15.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer15.TabIndex = 75
        '
        'Label20
        '
        Me.Label20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 425)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 25)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "15"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating14
        '
        Me.txtDefRating14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating14.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating14.Location = New System.Drawing.Point(357, 403)
        Me.txtDefRating14.Name = "txtDefRating14"
        Me.txtDefRating14.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating14.TabIndex = 73
        '
        'txtDefPlayer14
        '
        Me.txtDefPlayer14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer14.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer14.Location = New System.Drawing.Point(256, 403)
        Me.txtDefPlayer14.Name = "txtDefPlayer14"
        Me.txtDefPlayer14.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer14.TabIndex = 72
        '
        'txtOffRating14
        '
        Me.txtOffRating14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating14.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating14.Location = New System.Drawing.Point(155, 403)
        Me.txtOffRating14.Name = "txtOffRating14"
        Me.txtOffRating14.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating14.TabIndex = 71
        '
        'txtOffPlayer14
        '
        Me.txtOffPlayer14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer14.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer14.Location = New System.Drawing.Point(54, 403)
        Me.txtOffPlayer14.Name = "txtOffPlayer14"
        Me.txtOffPlayer14.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer14.TabIndex = 70
        '
        'Label21
        '
        Me.Label21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 400)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 25)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "14"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating13
        '
        Me.txtDefRating13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating13.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating13.Location = New System.Drawing.Point(357, 378)
        Me.txtDefRating13.Name = "txtDefRating13"
        Me.txtDefRating13.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating13.TabIndex = 68
        '
        'txtDefPlayer13
        '
        Me.txtDefPlayer13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer13.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer13.Location = New System.Drawing.Point(256, 378)
        Me.txtDefPlayer13.Name = "txtDefPlayer13"
        Me.txtDefPlayer13.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer13.TabIndex = 67
        '
        'txtOffRating13
        '
        Me.txtOffRating13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating13.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating13.Location = New System.Drawing.Point(155, 378)
        Me.txtOffRating13.Name = "txtOffRating13"
        Me.txtOffRating13.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating13.TabIndex = 66
        '
        'txtOffPlayer13
        '
        Me.txtOffPlayer13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer13.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer13.Location = New System.Drawing.Point(54, 378)
        Me.txtOffPlayer13.Name = "txtOffPlayer13"
        Me.txtOffPlayer13.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer13.TabIndex = 65
        '
        'Label22
        '
        Me.Label22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 375)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 25)
        Me.Label22.TabIndex = 64
        Me.Label22.Text = "13"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating12
        '
        Me.txtDefRating12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating12.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating12.Location = New System.Drawing.Point(357, 353)
        Me.txtDefRating12.Name = "txtDefRating12"
        Me.txtDefRating12.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating12.TabIndex = 63
        '
        'txtDefPlayer12
        '
        Me.txtDefPlayer12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer12.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer12.Location = New System.Drawing.Point(256, 353)
        Me.txtDefPlayer12.Name = "txtDefPlayer12"
        Me.txtDefPlayer12.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer12.TabIndex = 62
        '
        'txtOffRating12
        '
        Me.txtOffRating12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating12.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating12.Location = New System.Drawing.Point(155, 353)
        Me.txtOffRating12.Name = "txtOffRating12"
        Me.txtOffRating12.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating12.TabIndex = 61
        '
        'txtOffPlayer12
        '
        Me.txtOffPlayer12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer12.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer12.Location = New System.Drawing.Point(54, 353)
        Me.txtOffPlayer12.Name = "txtOffPlayer12"
        Me.txtOffPlayer12.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer12.TabIndex = 60
        '
        'Label23
        '
        Me.Label23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 350)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 25)
        Me.Label23.TabIndex = 59
        Me.Label23.Text = "12"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDefRating11
        '
        Me.txtDefRating11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefRating11.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtDefRating11.Location = New System.Drawing.Point(357, 328)
        Me.txtDefRating11.Name = "txtDefRating11"
        Me.txtDefRating11.Size = New System.Drawing.Size(95, 20)
        Me.txtDefRating11.TabIndex = 58
        '
        'txtDefPlayer11
        '
        Me.txtDefPlayer11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefPlayer11.ForeColor = System.Drawing.Color.Firebrick
        Me.txtDefPlayer11.Location = New System.Drawing.Point(256, 328)
        Me.txtDefPlayer11.Name = "txtDefPlayer11"
        Me.txtDefPlayer11.Size = New System.Drawing.Size(95, 20)
        Me.txtDefPlayer11.TabIndex = 57
        '
        'txtOffRating11
        '
        Me.txtOffRating11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffRating11.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtOffRating11.Location = New System.Drawing.Point(155, 328)
        Me.txtOffRating11.Name = "txtOffRating11"
        Me.txtOffRating11.Size = New System.Drawing.Size(95, 20)
        Me.txtOffRating11.TabIndex = 56
        '
        'txtOffPlayer11
        '
        Me.txtOffPlayer11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffPlayer11.ForeColor = System.Drawing.Color.Firebrick
        Me.txtOffPlayer11.Location = New System.Drawing.Point(54, 328)
        Me.txtOffPlayer11.Name = "txtOffPlayer11"
        Me.txtOffPlayer11.Size = New System.Drawing.Size(95, 20)
        Me.txtOffPlayer11.TabIndex = 55
        '
        'Label24
        '
        Me.Label24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 325)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 25)
        Me.Label24.TabIndex = 54
        Me.Label24.Text = "11"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtDescription, 2)
        Me.txtDescription.Location = New System.Drawing.Point(3, 128)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(349, 20)
        Me.txtDescription.TabIndex = 104
        '
        'Label25
        '
        Me.Label25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label25, 2)
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(349, 37)
        Me.Label25.TabIndex = 105
        Me.Label25.Text = "Description:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(54, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(95, 25)
        Me.Label26.TabIndex = 107
        Me.Label26.Text = "Play Type:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPlayType
        '
        Me.txtPlayType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlayType.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtPlayType.Location = New System.Drawing.Point(155, 28)
        Me.txtPlayType.Name = "txtPlayType"
        Me.txtPlayType.Size = New System.Drawing.Size(95, 20)
        Me.txtPlayType.TabIndex = 106
        '
        'Label27
        '
        Me.Label27.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label27, 2)
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 162)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(349, 37)
        Me.Label27.TabIndex = 109
        Me.Label27.Text = "Line One:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLine1
        '
        Me.txtLine1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtLine1, 2)
        Me.txtLine1.Location = New System.Drawing.Point(3, 202)
        Me.txtLine1.Multiline = True
        Me.txtLine1.Name = "txtLine1"
        Me.txtLine1.Size = New System.Drawing.Size(349, 113)
        Me.txtLine1.TabIndex = 108
        '
        'picIllustration
        '
        Me.picIllustration.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picIllustration.BackColor = System.Drawing.Color.White
        Me.picIllustration.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TableLayoutPanel2.SetColumnSpan(Me.picIllustration, 2)
        Me.picIllustration.Location = New System.Drawing.Point(3, 321)
        Me.picIllustration.Name = "picIllustration"
        Me.picIllustration.Size = New System.Drawing.Size(349, 304)
        Me.picIllustration.TabIndex = 110
        Me.picIllustration.TabStop = False
        '
        'lblIllustrationPath
        '
        Me.lblIllustrationPath.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIllustrationPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIllustrationPath.Location = New System.Drawing.Point(154, 628)
        Me.lblIllustrationPath.Name = "lblIllustrationPath"
        Me.lblIllustrationPath.Size = New System.Drawing.Size(198, 43)
        Me.lblIllustrationPath.TabIndex = 111
        Me.lblIllustrationPath.Text = "Illustration Path"
        '
        'txtBallCarrier20
        '
        Me.txtBallCarrier20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier20.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier20.Location = New System.Drawing.Point(458, 553)
        Me.txtBallCarrier20.Name = "txtBallCarrier20"
        Me.txtBallCarrier20.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier20.TabIndex = 132
        '
        'txtBallCarrier19
        '
        Me.txtBallCarrier19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier19.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier19.Location = New System.Drawing.Point(458, 528)
        Me.txtBallCarrier19.Name = "txtBallCarrier19"
        Me.txtBallCarrier19.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier19.TabIndex = 131
        '
        'txtBallCarrier18
        '
        Me.txtBallCarrier18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier18.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier18.Location = New System.Drawing.Point(458, 503)
        Me.txtBallCarrier18.Name = "txtBallCarrier18"
        Me.txtBallCarrier18.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier18.TabIndex = 130
        '
        'txtBallCarrier17
        '
        Me.txtBallCarrier17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier17.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier17.Location = New System.Drawing.Point(458, 478)
        Me.txtBallCarrier17.Name = "txtBallCarrier17"
        Me.txtBallCarrier17.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier17.TabIndex = 129
        '
        'txtBallCarrier16
        '
        Me.txtBallCarrier16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier16.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier16.Location = New System.Drawing.Point(458, 453)
        Me.txtBallCarrier16.Name = "txtBallCarrier16"
        Me.txtBallCarrier16.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier16.TabIndex = 128
        '
        'txtBallCarrier15
        '
        Me.txtBallCarrier15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier15.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier15.Location = New System.Drawing.Point(458, 428)
        Me.txtBallCarrier15.Name = "txtBallCarrier15"
        Me.txtBallCarrier15.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier15.TabIndex = 127
        '
        'txtBallCarrier14
        '
        Me.txtBallCarrier14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier14.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier14.Location = New System.Drawing.Point(458, 403)
        Me.txtBallCarrier14.Name = "txtBallCarrier14"
        Me.txtBallCarrier14.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier14.TabIndex = 126
        '
        'txtBallCarrier13
        '
        Me.txtBallCarrier13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier13.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier13.Location = New System.Drawing.Point(458, 378)
        Me.txtBallCarrier13.Name = "txtBallCarrier13"
        Me.txtBallCarrier13.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier13.TabIndex = 125
        '
        'txtBallCarrier12
        '
        Me.txtBallCarrier12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier12.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier12.Location = New System.Drawing.Point(458, 353)
        Me.txtBallCarrier12.Name = "txtBallCarrier12"
        Me.txtBallCarrier12.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier12.TabIndex = 124
        '
        'txtBallCarrier11
        '
        Me.txtBallCarrier11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier11.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier11.Location = New System.Drawing.Point(458, 328)
        Me.txtBallCarrier11.Name = "txtBallCarrier11"
        Me.txtBallCarrier11.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier11.TabIndex = 123
        '
        'txtBallCarrier10
        '
        Me.txtBallCarrier10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier10.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier10.Location = New System.Drawing.Point(458, 303)
        Me.txtBallCarrier10.Name = "txtBallCarrier10"
        Me.txtBallCarrier10.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier10.TabIndex = 122
        '
        'txtBallCarrier9
        '
        Me.txtBallCarrier9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier9.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier9.Location = New System.Drawing.Point(458, 278)
        Me.txtBallCarrier9.Name = "txtBallCarrier9"
        Me.txtBallCarrier9.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier9.TabIndex = 121
        '
        'txtBallCarrier8
        '
        Me.txtBallCarrier8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier8.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier8.Location = New System.Drawing.Point(458, 253)
        Me.txtBallCarrier8.Name = "txtBallCarrier8"
        Me.txtBallCarrier8.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier8.TabIndex = 120
        '
        'txtBallCarrier7
        '
        Me.txtBallCarrier7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier7.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier7.Location = New System.Drawing.Point(458, 228)
        Me.txtBallCarrier7.Name = "txtBallCarrier7"
        Me.txtBallCarrier7.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier7.TabIndex = 119
        '
        'txtBallCarrier6
        '
        Me.txtBallCarrier6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier6.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier6.Location = New System.Drawing.Point(458, 203)
        Me.txtBallCarrier6.Name = "txtBallCarrier6"
        Me.txtBallCarrier6.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier6.TabIndex = 118
        '
        'txtBallCarrier5
        '
        Me.txtBallCarrier5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier5.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier5.Location = New System.Drawing.Point(458, 178)
        Me.txtBallCarrier5.Name = "txtBallCarrier5"
        Me.txtBallCarrier5.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier5.TabIndex = 117
        '
        'txtBallCarrier4
        '
        Me.txtBallCarrier4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier4.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier4.Location = New System.Drawing.Point(458, 153)
        Me.txtBallCarrier4.Name = "txtBallCarrier4"
        Me.txtBallCarrier4.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier4.TabIndex = 116
        '
        'txtBallCarrier3
        '
        Me.txtBallCarrier3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier3.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier3.Location = New System.Drawing.Point(458, 128)
        Me.txtBallCarrier3.Name = "txtBallCarrier3"
        Me.txtBallCarrier3.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier3.TabIndex = 115
        '
        'txtBallCarrier2
        '
        Me.txtBallCarrier2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier2.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier2.Location = New System.Drawing.Point(458, 103)
        Me.txtBallCarrier2.Name = "txtBallCarrier2"
        Me.txtBallCarrier2.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier2.TabIndex = 114
        '
        'Label28
        '
        Me.Label28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(458, 50)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 25)
        Me.Label28.TabIndex = 113
        Me.Label28.Text = "Ball Carrier"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtBallCarrier1
        '
        Me.txtBallCarrier1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBallCarrier1.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtBallCarrier1.Location = New System.Drawing.Point(458, 78)
        Me.txtBallCarrier1.Name = "txtBallCarrier1"
        Me.txtBallCarrier1.Size = New System.Drawing.Size(95, 20)
        Me.txtBallCarrier1.TabIndex = 112
        '
        'Button1
        '
        Me.Button1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(3, 631)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 37)
        Me.Button1.TabIndex = 133
        '
        'OpenFileDialog1
        '
        '
        'cmdFileEnd
        '
        Me.cmdFileEnd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFileEnd.Image = CType(resources.GetObject("cmdFileEnd.Image"), System.Drawing.Image)
        Me.cmdFileEnd.Location = New System.Drawing.Point(279, 3)
        Me.cmdFileEnd.Name = "cmdFileEnd"
        Me.cmdFileEnd.Size = New System.Drawing.Size(67, 35)
        Me.cmdFileEnd.TabIndex = 174
        '
        'cmdFileBegin
        '
        Me.cmdFileBegin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFileBegin.Image = CType(resources.GetObject("cmdFileBegin.Image"), System.Drawing.Image)
        Me.cmdFileBegin.Location = New System.Drawing.Point(3, 3)
        Me.cmdFileBegin.Name = "cmdFileBegin"
        Me.cmdFileBegin.Size = New System.Drawing.Size(63, 35)
        Me.cmdFileBegin.TabIndex = 173
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.SetColumnSpan(Me.HScrollBar1, 5)
        Me.HScrollBar1.Location = New System.Drawing.Point(0, 41)
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(349, 41)
        Me.HScrollBar1.TabIndex = 172
        Me.HScrollBar1.Value = 1
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.Location = New System.Drawing.Point(210, 3)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(63, 35)
        Me.cmdNext.TabIndex = 171
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrev.Image = CType(resources.GetObject("cmdPrev.Image"), System.Drawing.Image)
        Me.cmdPrev.Location = New System.Drawing.Point(72, 3)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(63, 35)
        Me.cmdPrev.TabIndex = 170
        '
        'lblRecord
        '
        Me.lblRecord.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecord.ForeColor = System.Drawing.Color.Red
        Me.lblRecord.Location = New System.Drawing.Point(141, 0)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(63, 41)
        Me.lblRecord.TabIndex = 169
        Me.lblRecord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLocFB2
        '
        Me.txtLocFB2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocFB2.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLocFB2.Location = New System.Drawing.Point(458, 628)
        Me.txtLocFB2.Name = "txtLocFB2"
        Me.txtLocFB2.Size = New System.Drawing.Size(95, 20)
        Me.txtLocFB2.TabIndex = 186
        '
        'txtLocFB1
        '
        Me.txtLocFB1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocFB1.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLocFB1.Location = New System.Drawing.Point(458, 603)
        Me.txtLocFB1.Name = "txtLocFB1"
        Me.txtLocFB1.Size = New System.Drawing.Size(95, 20)
        Me.txtLocFB1.TabIndex = 185
        '
        'txtLocTE2
        '
        Me.txtLocTE2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocTE2.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtLocTE2.Location = New System.Drawing.Point(357, 628)
        Me.txtLocTE2.Name = "txtLocTE2"
        Me.txtLocTE2.Size = New System.Drawing.Size(95, 20)
        Me.txtLocTE2.TabIndex = 184
        '
        'txtLocFL2
        '
        Me.txtLocFL2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocFL2.ForeColor = System.Drawing.Color.Firebrick
        Me.txtLocFL2.Location = New System.Drawing.Point(256, 628)
        Me.txtLocFL2.Name = "txtLocFL2"
        Me.txtLocFL2.Size = New System.Drawing.Size(95, 20)
        Me.txtLocFL2.TabIndex = 183
        '
        'txtLocSE2
        '
        Me.txtLocSE2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocSE2.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtLocSE2.Location = New System.Drawing.Point(155, 628)
        Me.txtLocSE2.Name = "txtLocSE2"
        Me.txtLocSE2.Size = New System.Drawing.Size(95, 20)
        Me.txtLocSE2.TabIndex = 182
        '
        'txtLocQB2
        '
        Me.txtLocQB2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocQB2.ForeColor = System.Drawing.Color.Firebrick
        Me.txtLocQB2.Location = New System.Drawing.Point(54, 628)
        Me.txtLocQB2.Name = "txtLocQB2"
        Me.txtLocQB2.Size = New System.Drawing.Size(95, 20)
        Me.txtLocQB2.TabIndex = 181
        '
        'Label29
        '
        Me.Label29.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 625)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 25)
        Me.Label29.TabIndex = 180
        Me.Label29.Text = "Loc 2:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLocTE1
        '
        Me.txtLocTE1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocTE1.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtLocTE1.Location = New System.Drawing.Point(357, 603)
        Me.txtLocTE1.Name = "txtLocTE1"
        Me.txtLocTE1.Size = New System.Drawing.Size(95, 20)
        Me.txtLocTE1.TabIndex = 179
        '
        'txtLocFL1
        '
        Me.txtLocFL1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocFL1.ForeColor = System.Drawing.Color.Firebrick
        Me.txtLocFL1.Location = New System.Drawing.Point(256, 603)
        Me.txtLocFL1.Name = "txtLocFL1"
        Me.txtLocFL1.Size = New System.Drawing.Size(95, 20)
        Me.txtLocFL1.TabIndex = 178
        '
        'txtLocSE1
        '
        Me.txtLocSE1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocSE1.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtLocSE1.Location = New System.Drawing.Point(155, 603)
        Me.txtLocSE1.Name = "txtLocSE1"
        Me.txtLocSE1.Size = New System.Drawing.Size(95, 20)
        Me.txtLocSE1.TabIndex = 177
        '
        'txtLocQB1
        '
        Me.txtLocQB1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocQB1.ForeColor = System.Drawing.Color.Firebrick
        Me.txtLocQB1.Location = New System.Drawing.Point(54, 603)
        Me.txtLocQB1.Name = "txtLocQB1"
        Me.txtLocQB1.Size = New System.Drawing.Size(95, 20)
        Me.txtLocQB1.TabIndex = 176
        '
        'Label30
        '
        Me.Label30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 600)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 25)
        Me.Label30.TabIndex = 175
        Me.Label30.Text = "Loc 1:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLocHB2
        '
        Me.txtLocHB2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocHB2.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLocHB2.Location = New System.Drawing.Point(559, 628)
        Me.txtLocHB2.Name = "txtLocHB2"
        Me.txtLocHB2.Size = New System.Drawing.Size(95, 20)
        Me.txtLocHB2.TabIndex = 188
        '
        'txtLocHB1
        '
        Me.txtLocHB1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocHB1.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLocHB1.Location = New System.Drawing.Point(559, 603)
        Me.txtLocHB1.Name = "txtLocHB1"
        Me.txtLocHB1.Size = New System.Drawing.Size(95, 20)
        Me.txtLocHB1.TabIndex = 187
        '
        'Label31
        '
        Me.Label31.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(54, 575)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(95, 25)
        Me.Label31.TabIndex = 189
        Me.Label31.Text = "QB"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label32
        '
        Me.Label32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(155, 575)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(95, 25)
        Me.Label32.TabIndex = 190
        Me.Label32.Text = "SE"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label33
        '
        Me.Label33.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(256, 575)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(95, 25)
        Me.Label33.TabIndex = 191
        Me.Label33.Text = "FL"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label34
        '
        Me.Label34.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(357, 575)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(95, 25)
        Me.Label34.TabIndex = 192
        Me.Label34.Text = "TE"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label35
        '
        Me.Label35.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(458, 575)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(95, 25)
        Me.Label35.TabIndex = 193
        Me.Label35.Text = "FB"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label36
        '
        Me.Label36.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(559, 575)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(95, 25)
        Me.Label36.TabIndex = 194
        Me.Label36.Text = "HB"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtMotionLoc
        '
        Me.txtMotionLoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMotionLoc.ForeColor = System.Drawing.Color.Firebrick
        Me.txtMotionLoc.Location = New System.Drawing.Point(357, 653)
        Me.txtMotionLoc.Name = "txtMotionLoc"
        Me.txtMotionLoc.Size = New System.Drawing.Size(95, 20)
        Me.txtMotionLoc.TabIndex = 198
        '
        'Label37
        '
        Me.Label37.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(256, 650)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(95, 27)
        Me.Label37.TabIndex = 197
        Me.Label37.Text = "Motion Loc:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMotionMan
        '
        Me.txtMotionMan.ForeColor = System.Drawing.Color.Firebrick
        Me.txtMotionMan.Location = New System.Drawing.Point(155, 653)
        Me.txtMotionMan.Name = "txtMotionMan"
        Me.txtMotionMan.Size = New System.Drawing.Size(55, 20)
        Me.txtMotionMan.TabIndex = 196
        '
        'Label38
        '
        Me.Label38.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(54, 650)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(95, 27)
        Me.Label38.TabIndex = 195
        Me.Label38.Text = "Motion Man:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAllowEditing
        '
        Me.chkAllowEditing.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkAllowEditing, 2)
        Me.chkAllowEditing.Location = New System.Drawing.Point(3, 3)
        Me.chkAllowEditing.Name = "chkAllowEditing"
        Me.chkAllowEditing.Size = New System.Drawing.Size(146, 19)
        Me.chkAllowEditing.TabIndex = 199
        Me.chkAllowEditing.Text = "Allow Editing"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'lblFormation
        '
        Me.lblFormation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblFormation, 4)
        Me.lblFormation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormation.ForeColor = System.Drawing.Color.Firebrick
        Me.lblFormation.Location = New System.Drawing.Point(256, 0)
        Me.lblFormation.Name = "lblFormation"
        Me.lblFormation.Size = New System.Drawing.Size(398, 25)
        Me.lblFormation.TabIndex = 200
        Me.lblFormation.Text = "Formation"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(704, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(8, 20)
        Me.TextBox1.TabIndex = 201
        Me.TextBox1.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.035828!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.952229!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.952229!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.952229!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.952229!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.952229!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.952229!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.25079!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMotionLoc, 4, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer1, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMotionMan, 2, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocHB2, 6, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 3, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating1, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocHB1, 6, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer2, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label38, 1, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocFB2, 5, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocTE2, 4, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocFB1, 5, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocFL2, 3, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier1, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocSE2, 2, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocQB2, 1, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer3, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating3, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocTE1, 4, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer3, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocFL1, 3, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating3, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocSE1, 2, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier3, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLocQB1, 1, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer4, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier20, 5, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating4, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier19, 5, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer4, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 0, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 6, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier18, 5, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating20, 4, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.Label34, 4, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating4, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label33, 3, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer20, 3, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.Label32, 2, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier17, 5, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.Label31, 1, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating20, 2, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier4, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer20, 1, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier16, 5, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer5, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier15, 5, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating19, 4, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating5, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer19, 3, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier14, 5, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating19, 2, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer5, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer19, 1, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier13, 5, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating5, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier5, 5, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating18, 4, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier11, 5, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer18, 3, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer6, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating18, 2, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier10, 5, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer18, 1, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating6, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier9, 5, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer6, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating17, 4, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier8, 5, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer17, 3, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating6, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating17, 2, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier7, 5, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer17, 1, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier6, 5, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer7, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating7, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating16, 4, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer7, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer16, 3, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating7, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating16, 2, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer8, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer16, 1, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating8, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer8, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating8, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer9, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating9, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating15, 4, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer9, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating9, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer10, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer15, 3, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating10, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating14, 4, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer10, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating15, 2, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer14, 3, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating10, 4, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer15, 1, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating14, 2, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer11, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer14, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating11, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer11, 3, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating11, 4, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating13, 4, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier12, 5, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer13, 3, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating12, 4, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer12, 3, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating12, 2, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer13, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer12, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating13, 2, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPlayType, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label35, 5, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFormation, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkAllowEditing, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating1, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffPlayer1, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOffRating2, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBallCarrier2, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefPlayer2, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDefRating2, 4, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 27
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.703704!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1018, 677)
        Me.TableLayoutPanel1.TabIndex = 202
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 204.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblIllustrationPath, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.picIllustration, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtLine1, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label25, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtDescription, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label27, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(660, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel2, 27)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.2417!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.65884!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.65884!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.65884!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.77698!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.34596!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.65884!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(355, 671)
        Me.TableLayoutPanel2.TabIndex = 203
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel2.SetColumnSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.cmdFileBegin, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdPrev, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblRecord, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.HScrollBar1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdFileEnd, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdNext, 3, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(349, 82)
        Me.TableLayoutPanel3.TabIndex = 134
        '
        'frmPlayEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1018, 677)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmPlayEditor"
        Me.ShowInTaskbar = False
        Me.Text = "Contoso Play Editor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picIllustration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
