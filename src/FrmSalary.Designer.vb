Partial Class frmSalary
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents lblName3 As System.Windows.Forms.Label
    Friend WithEvents lblName4 As System.Windows.Forms.Label
    Friend WithEvents lblName5 As System.Windows.Forms.Label
    Friend WithEvents lblName6 As System.Windows.Forms.Label
    Friend WithEvents lblName7 As System.Windows.Forms.Label
    Friend WithEvents lblName8 As System.Windows.Forms.Label
    Friend WithEvents lblName9 As System.Windows.Forms.Label
    Friend WithEvents lblName10 As System.Windows.Forms.Label
    Friend WithEvents txtSalary1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary5 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary6 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary7 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary8 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary9 As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary10 As System.Windows.Forms.TextBox
    Friend WithEvents rdo1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo7 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo8 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo9 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo10 As System.Windows.Forms.RadioButton
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents btnAdd50 As System.Windows.Forms.Button
    Friend WithEvents btnAdd5 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents btnEquals As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalaryZeroTeam As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalaryZeroAll As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalary))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuSalaryZeroTeam = New System.Windows.Forms.MenuItem
        Me.mnuSalaryZeroAll = New System.Windows.Forms.MenuItem
        Me.lblTeam = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblName1 = New System.Windows.Forms.Label
        Me.lblName2 = New System.Windows.Forms.Label
        Me.lblName3 = New System.Windows.Forms.Label
        Me.lblName4 = New System.Windows.Forms.Label
        Me.lblName5 = New System.Windows.Forms.Label
        Me.lblName6 = New System.Windows.Forms.Label
        Me.lblName7 = New System.Windows.Forms.Label
        Me.lblName8 = New System.Windows.Forms.Label
        Me.lblName9 = New System.Windows.Forms.Label
        Me.lblName10 = New System.Windows.Forms.Label
        Me.txtSalary1 = New System.Windows.Forms.TextBox
        Me.txtSalary2 = New System.Windows.Forms.TextBox
        Me.txtSalary3 = New System.Windows.Forms.TextBox
        Me.txtSalary4 = New System.Windows.Forms.TextBox
        Me.txtSalary5 = New System.Windows.Forms.TextBox
        Me.txtSalary6 = New System.Windows.Forms.TextBox
        Me.txtSalary7 = New System.Windows.Forms.TextBox
        Me.txtSalary8 = New System.Windows.Forms.TextBox
        Me.txtSalary9 = New System.Windows.Forms.TextBox
        Me.txtSalary10 = New System.Windows.Forms.TextBox
        Me.rdo1 = New System.Windows.Forms.RadioButton
        Me.rdo2 = New System.Windows.Forms.RadioButton
        Me.rdo3 = New System.Windows.Forms.RadioButton
        Me.rdo4 = New System.Windows.Forms.RadioButton
        Me.rdo5 = New System.Windows.Forms.RadioButton
        Me.rdo6 = New System.Windows.Forms.RadioButton
        Me.rdo7 = New System.Windows.Forms.RadioButton
        Me.rdo8 = New System.Windows.Forms.RadioButton
        Me.rdo9 = New System.Windows.Forms.RadioButton
        Me.rdo10 = New System.Windows.Forms.RadioButton
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.txtAdd = New System.Windows.Forms.TextBox
        Me.btnEquals = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btn0 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.btn6 = New System.Windows.Forms.Button
        Me.btn5 = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.btn9 = New System.Windows.Forms.Button
        Me.btn8 = New System.Windows.Forms.Button
        Me.btn7 = New System.Windows.Forms.Button
        Me.btnAdd5 = New System.Windows.Forms.Button
        Me.btnAdd50 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblTotal = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.MenuItem1})
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSalaryZeroTeam, Me.mnuSalaryZeroAll})
        Me.MenuItem1.Text = "&Zero"
        '
        'mnuSalaryZeroTeam
        '
        Me.mnuSalaryZeroTeam.Index = 0
        Me.mnuSalaryZeroTeam.Text = "Give Players on This &Team $0"
        '
        'mnuSalaryZeroAll
        '
        Me.mnuSalaryZeroAll.Index = 1
        Me.mnuSalaryZeroAll.Text = "Give All Players in &League $0"
        '
        'lblTeam
        '
        Me.lblTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(25, 11)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(372, 36)
        Me.lblTeam.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label1, 4)
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(580, 37)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Player                 Pos    Age    x   A   B   C   D   E        Salary(K)"
        '
        'lblName1
        '
        Me.lblName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName1.Location = New System.Drawing.Point(3, 37)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(287, 37)
        Me.lblName1.TabIndex = 2
        '
        'lblName2
        '
        Me.lblName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.Location = New System.Drawing.Point(3, 74)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(287, 37)
        Me.lblName2.TabIndex = 3
        '
        'lblName3
        '
        Me.lblName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName3.Location = New System.Drawing.Point(3, 111)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(287, 37)
        Me.lblName3.TabIndex = 4
        '
        'lblName4
        '
        Me.lblName4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName4.Location = New System.Drawing.Point(3, 148)
        Me.lblName4.Name = "lblName4"
        Me.lblName4.Size = New System.Drawing.Size(287, 37)
        Me.lblName4.TabIndex = 5
        '
        'lblName5
        '
        Me.lblName5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName5.Location = New System.Drawing.Point(3, 185)
        Me.lblName5.Name = "lblName5"
        Me.lblName5.Size = New System.Drawing.Size(287, 37)
        Me.lblName5.TabIndex = 6
        '
        'lblName6
        '
        Me.lblName6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName6.Location = New System.Drawing.Point(3, 222)
        Me.lblName6.Name = "lblName6"
        Me.lblName6.Size = New System.Drawing.Size(287, 37)
        Me.lblName6.TabIndex = 7
        '
        'lblName7
        '
        Me.lblName7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName7.Location = New System.Drawing.Point(3, 259)
        Me.lblName7.Name = "lblName7"
        Me.lblName7.Size = New System.Drawing.Size(287, 37)
        Me.lblName7.TabIndex = 8
        '
        'lblName8
        '
        Me.lblName8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName8.Location = New System.Drawing.Point(3, 296)
        Me.lblName8.Name = "lblName8"
        Me.lblName8.Size = New System.Drawing.Size(287, 37)
        Me.lblName8.TabIndex = 9
        '
        'lblName9
        '
        Me.lblName9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName9.Location = New System.Drawing.Point(3, 333)
        Me.lblName9.Name = "lblName9"
        Me.lblName9.Size = New System.Drawing.Size(287, 37)
        Me.lblName9.TabIndex = 10
        '
        'lblName10
        '
        Me.lblName10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName10.Location = New System.Drawing.Point(3, 370)
        Me.lblName10.Name = "lblName10"
        Me.lblName10.Size = New System.Drawing.Size(287, 37)
        Me.lblName10.TabIndex = 11
        '
        'txtSalary1
        '
        Me.txtSalary1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary1.Location = New System.Drawing.Point(296, 40)
        Me.txtSalary1.Name = "txtSalary1"
        Me.txtSalary1.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary1.TabIndex = 12
        Me.txtSalary1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary2
        '
        Me.txtSalary2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary2.Location = New System.Drawing.Point(296, 77)
        Me.txtSalary2.Name = "txtSalary2"
        Me.txtSalary2.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary2.TabIndex = 13
        Me.txtSalary2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary3
        '
        Me.txtSalary3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary3.Location = New System.Drawing.Point(296, 114)
        Me.txtSalary3.Name = "txtSalary3"
        Me.txtSalary3.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary3.TabIndex = 14
        Me.txtSalary3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary4
        '
        Me.txtSalary4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary4.Location = New System.Drawing.Point(296, 151)
        Me.txtSalary4.Name = "txtSalary4"
        Me.txtSalary4.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary4.TabIndex = 15
        Me.txtSalary4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary5
        '
        Me.txtSalary5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary5.Location = New System.Drawing.Point(296, 188)
        Me.txtSalary5.Name = "txtSalary5"
        Me.txtSalary5.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary5.TabIndex = 16
        Me.txtSalary5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary6
        '
        Me.txtSalary6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary6.Location = New System.Drawing.Point(296, 225)
        Me.txtSalary6.Name = "txtSalary6"
        Me.txtSalary6.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary6.TabIndex = 17
        Me.txtSalary6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary7
        '
        Me.txtSalary7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary7.Location = New System.Drawing.Point(296, 262)
        Me.txtSalary7.Name = "txtSalary7"
        Me.txtSalary7.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary7.TabIndex = 18
        Me.txtSalary7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary8
        '
        Me.txtSalary8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary8.Location = New System.Drawing.Point(296, 299)
        Me.txtSalary8.Name = "txtSalary8"
        Me.txtSalary8.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary8.TabIndex = 19
        Me.txtSalary8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary9
        '
        Me.txtSalary9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary9.Location = New System.Drawing.Point(296, 336)
        Me.txtSalary9.Name = "txtSalary9"
        Me.txtSalary9.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary9.TabIndex = 20
        Me.txtSalary9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalary10
        '
        Me.txtSalary10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSalary10.Location = New System.Drawing.Point(296, 373)
        Me.txtSalary10.Name = "txtSalary10"
        Me.txtSalary10.Size = New System.Drawing.Size(193, 26)
        Me.txtSalary10.TabIndex = 21
        Me.txtSalary10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdo1
        '
        Me.rdo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo1.Location = New System.Drawing.Point(495, 40)
        Me.rdo1.Name = "rdo1"
        Me.rdo1.Size = New System.Drawing.Size(40, 31)
        Me.rdo1.TabIndex = 22
        '
        'rdo2
        '
        Me.rdo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo2.Location = New System.Drawing.Point(495, 77)
        Me.rdo2.Name = "rdo2"
        Me.rdo2.Size = New System.Drawing.Size(40, 31)
        Me.rdo2.TabIndex = 23
        '
        'rdo3
        '
        Me.rdo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo3.Location = New System.Drawing.Point(495, 114)
        Me.rdo3.Name = "rdo3"
        Me.rdo3.Size = New System.Drawing.Size(40, 31)
        Me.rdo3.TabIndex = 24
        '
        'rdo4
        '
        Me.rdo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo4.Location = New System.Drawing.Point(495, 151)
        Me.rdo4.Name = "rdo4"
        Me.rdo4.Size = New System.Drawing.Size(40, 31)
        Me.rdo4.TabIndex = 25
        '
        'rdo5
        '
        Me.rdo5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo5.Location = New System.Drawing.Point(495, 188)
        Me.rdo5.Name = "rdo5"
        Me.rdo5.Size = New System.Drawing.Size(40, 31)
        Me.rdo5.TabIndex = 26
        '
        'rdo6
        '
        Me.rdo6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo6.Location = New System.Drawing.Point(495, 225)
        Me.rdo6.Name = "rdo6"
        Me.rdo6.Size = New System.Drawing.Size(40, 31)
        Me.rdo6.TabIndex = 27
        '
        'rdo7
        '
        Me.rdo7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo7.Location = New System.Drawing.Point(495, 262)
        Me.rdo7.Name = "rdo7"
        Me.rdo7.Size = New System.Drawing.Size(40, 31)
        Me.rdo7.TabIndex = 28
        '
        'rdo8
        '
        Me.rdo8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo8.Location = New System.Drawing.Point(495, 299)
        Me.rdo8.Name = "rdo8"
        Me.rdo8.Size = New System.Drawing.Size(40, 31)
        Me.rdo8.TabIndex = 29
        '
        'rdo9
        '
        Me.rdo9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo9.Location = New System.Drawing.Point(495, 336)
        Me.rdo9.Name = "rdo9"
        Me.rdo9.Size = New System.Drawing.Size(40, 31)
        Me.rdo9.TabIndex = 30
        '
        'rdo10
        '
        Me.rdo10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdo10.Location = New System.Drawing.Point(495, 373)
        Me.rdo10.Name = "rdo10"
        Me.rdo10.Size = New System.Drawing.Size(40, 31)
        Me.rdo10.TabIndex = 31
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.VScrollBar1.Location = New System.Drawing.Point(538, 37)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.TableLayoutPanel2.SetRowSpan(Me.VScrollBar1, 10)
        Me.VScrollBar1.Size = New System.Drawing.Size(48, 370)
        Me.VScrollBar1.TabIndex = 32
        '
        'txtAdd
        '
        Me.txtAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtAdd, 4)
        Me.txtAdd.Location = New System.Drawing.Point(3, 38)
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(243, 26)
        Me.txtAdd.TabIndex = 15
        '
        'btnEquals
        '
        Me.btnEquals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnEquals.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnEquals.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnEquals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquals.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEquals.Location = New System.Drawing.Point(189, 140)
        Me.btnEquals.Name = "btnEquals"
        Me.btnEquals.Size = New System.Drawing.Size(57, 45)
        Me.btnEquals.TabIndex = 14
        Me.btnEquals.Text = "="
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(189, 89)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(57, 45)
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Text = "+"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnClear.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnClear.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(189, 191)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(57, 45)
        Me.btnClear.TabIndex = 12
        Me.btnClear.Text = "C"
        '
        'btn0
        '
        Me.btn0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.btn0, 4)
        Me.btn0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn0.Location = New System.Drawing.Point(3, 242)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(243, 45)
        Me.btn0.TabIndex = 11
        Me.btn0.Text = "0"
        '
        'btn3
        '
        Me.btn3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3.Location = New System.Drawing.Point(127, 191)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(56, 45)
        Me.btn3.TabIndex = 10
        Me.btn3.Text = "3"
        '
        'btn2
        '
        Me.btn2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2.Location = New System.Drawing.Point(65, 191)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(56, 45)
        Me.btn2.TabIndex = 9
        Me.btn2.Text = "2"
        '
        'btn1
        '
        Me.btn1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1.Location = New System.Drawing.Point(3, 191)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(56, 45)
        Me.btn1.TabIndex = 8
        Me.btn1.Text = "1"
        '
        'btn6
        '
        Me.btn6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn6.Location = New System.Drawing.Point(127, 140)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(56, 45)
        Me.btn6.TabIndex = 7
        Me.btn6.Text = "6"
        '
        'btn5
        '
        Me.btn5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn5.Location = New System.Drawing.Point(65, 140)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(56, 45)
        Me.btn5.TabIndex = 6
        Me.btn5.Text = "5"
        '
        'btn4
        '
        Me.btn4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn4.Location = New System.Drawing.Point(3, 140)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(56, 45)
        Me.btn4.TabIndex = 5
        Me.btn4.Text = "4"
        '
        'btn9
        '
        Me.btn9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn9.Location = New System.Drawing.Point(127, 89)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(56, 45)
        Me.btn9.TabIndex = 4
        Me.btn9.Text = "9"
        '
        'btn8
        '
        Me.btn8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn8.Location = New System.Drawing.Point(65, 89)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(56, 45)
        Me.btn8.TabIndex = 3
        Me.btn8.Text = "8"
        '
        'btn7
        '
        Me.btn7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btn7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn7.Location = New System.Drawing.Point(3, 89)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(56, 45)
        Me.btn7.TabIndex = 2
        Me.btn7.Text = "7"
        '
        'btnAdd5
        '
        Me.btnAdd5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnAdd5, 2)
        Me.btnAdd5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnAdd5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnAdd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd5.Location = New System.Drawing.Point(3, 293)
        Me.btnAdd5.Name = "btnAdd5"
        Me.btnAdd5.Size = New System.Drawing.Size(118, 46)
        Me.btnAdd5.TabIndex = 1
        Me.btnAdd5.Text = "+5"
        '
        'btnAdd50
        '
        Me.btnAdd50.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnAdd50, 2)
        Me.btnAdd50.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnAdd50.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnAdd50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd50.Location = New System.Drawing.Point(127, 293)
        Me.btnAdd50.Name = "btnAdd50"
        Me.btnAdd50.Size = New System.Drawing.Size(119, 46)
        Me.btnAdd50.TabIndex = 0
        Me.btnAdd50.Text = "+50"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Location = New System.Drawing.Point(495, 407)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 37)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Total:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(296, 447)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(193, 42)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "Refresh"
        Me.Button1.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblTotal, 2)
        Me.lblTotal.Location = New System.Drawing.Point(495, 444)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(88, 48)
        Me.lblTotal.TabIndex = 37
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnAdd5, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btn0, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClear, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEquals, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAdd, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btn3, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAdd, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn2, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btn7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btn8, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn9, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btn6, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btn5, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAdd50, 2, 6)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(595, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.44776!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.92537!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.92537!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.92537!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.92537!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.92537!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.92537!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(249, 342)
        Me.TableLayoutPanel1.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label3, 4)
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(243, 35)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Salary Calculator"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.VScrollBar1, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName3, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName4, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName5, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo10, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName6, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo9, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName7, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo8, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName8, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo7, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName9, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo6, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblName10, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo5, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo4, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary2, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo3, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary3, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo2, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary4, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.rdo1, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary5, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary10, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary6, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary9, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary7, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSalary8, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTotal, 2, 12)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 13
        Me.TableLayoutPanel3.SetRowSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(586, 492)
        Me.TableLayoutPanel2.TabIndex = 39
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel1, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(847, 498)
        Me.TableLayoutPanel3.TabIndex = 40
        '
        'frmSalary
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.ClientSize = New System.Drawing.Size(847, 498)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.lblTeam)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmSalary"
        Me.ShowInTaskbar = False
        Me.Text = "Team Salary Sheet"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
End Class
