<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayerEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grdRatings As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtNickname As System.Windows.Forms.TextBox
    Friend WithEvents txtPosition1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPosition2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPosition3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents txtInjury As System.Windows.Forms.TextBox
    Friend WithEvents txtUniform As System.Windows.Forms.TextBox
    Friend WithEvents txtSalary As System.Windows.Forms.TextBox
    Friend WithEvents txtKR As System.Windows.Forms.TextBox
    Friend WithEvents txtPR As System.Windows.Forms.TextBox
    Friend WithEvents txtKC As System.Windows.Forms.TextBox
    Friend WithEvents txtPC As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.grdRatings = New System.Windows.Forms.DataGridView
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNickname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPosition1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPosition2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPosition3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtInjury = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtUniform = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSalary = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtKR = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPR = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtKC = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPC = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.grdRatings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(560, 200)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "First name"
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        '
        'txtFirstName
        '
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.TabIndex = 0
        Me.TableLayoutPanel1.Controls.Add(Me.txtFirstName, 1, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Last name"
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        '
        'txtLastName
        '
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.TabIndex = 1
        Me.TableLayoutPanel1.Controls.Add(Me.txtLastName, 3, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Nickname"
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        '
        'txtNickname
        '
        Me.txtNickname.Name = "txtNickname"
        Me.txtNickname.TabIndex = 2
        Me.TableLayoutPanel1.Controls.Add(Me.txtNickname, 1, 1)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Position 1"
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 2, 1)
        '
        'txtPosition1
        '
        Me.txtPosition1.Name = "txtPosition1"
        Me.txtPosition1.TabIndex = 3
        Me.TableLayoutPanel1.Controls.Add(Me.txtPosition1, 3, 1)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Position 2"
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        '
        'txtPosition2
        '
        Me.txtPosition2.Name = "txtPosition2"
        Me.txtPosition2.TabIndex = 4
        Me.TableLayoutPanel1.Controls.Add(Me.txtPosition2, 1, 2)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Position 3"
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 2, 2)
        '
        'txtPosition3
        '
        Me.txtPosition3.Name = "txtPosition3"
        Me.txtPosition3.TabIndex = 5
        Me.TableLayoutPanel1.Controls.Add(Me.txtPosition3, 3, 2)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Age"
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 3)
        '
        'txtAge
        '
        Me.txtAge.Name = "txtAge"
        Me.txtAge.TabIndex = 6
        Me.TableLayoutPanel1.Controls.Add(Me.txtAge, 1, 3)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Injury"
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 3)
        '
        'txtInjury
        '
        Me.txtInjury.Name = "txtInjury"
        Me.txtInjury.TabIndex = 7
        Me.TableLayoutPanel1.Controls.Add(Me.txtInjury, 3, 3)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Uniform"
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 4)
        '
        'txtUniform
        '
        Me.txtUniform.Name = "txtUniform"
        Me.txtUniform.TabIndex = 8
        Me.TableLayoutPanel1.Controls.Add(Me.txtUniform, 1, 4)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Salary"
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 4)
        '
        'txtSalary
        '
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.TabIndex = 9
        Me.TableLayoutPanel1.Controls.Add(Me.txtSalary, 3, 4)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Kick return"
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 5)
        '
        'txtKR
        '
        Me.txtKR.Name = "txtKR"
        Me.txtKR.TabIndex = 10
        Me.TableLayoutPanel1.Controls.Add(Me.txtKR, 1, 5)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Punt return"
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 2, 5)
        '
        'txtPR
        '
        Me.txtPR.Name = "txtPR"
        Me.txtPR.TabIndex = 11
        Me.TableLayoutPanel1.Controls.Add(Me.txtPR, 3, 5)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Kick coverage"
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 6)
        '
        'txtKC
        '
        Me.txtKC.Name = "txtKC"
        Me.txtKC.TabIndex = 12
        Me.TableLayoutPanel1.Controls.Add(Me.txtKC, 1, 6)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Punt coverage"
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 2, 6)
        '
        'txtPC
        '
        Me.txtPC.Name = "txtPC"
        Me.txtPC.TabIndex = 13
        Me.TableLayoutPanel1.Controls.Add(Me.txtPC, 3, 6)
        '
        'grdRatings
        '
        Me.grdRatings.AllowUserToAddRows = False
        Me.grdRatings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRatings.Name = "grdRatings"
        Me.grdRatings.TabIndex = 20
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "&Save"
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 1, 7)
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "&Cancel"
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 3, 7)
        '
        'frmPlayerEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Controls.Add(Me.grdRatings)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmPlayerEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Player Editor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.grdRatings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
