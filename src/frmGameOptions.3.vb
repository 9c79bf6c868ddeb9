Option Strict Off
Option Explicit On

Partial Public Class frmGameOptions
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		'
		'numTBPunt
		'
		Me.numTBPunt.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
		Me.numTBPunt.Name = "numTBPunt"
		Me.numTBPunt.Size = New System.Drawing.Size(69, 21)
		Me.numTBPunt.TabIndex = 4
		Me.numTBPunt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.numTBPunt.Value = New Decimal(New Integer() {20, 0, 0, 0})
		'
		'Label44
		'
		Me.Label44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label44.AutoSize = True
		Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label44.Location = New System.Drawing.Point(3, 0)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(120, 36)
		Me.Label44.TabIndex = 0
		Me.Label44.Text = "Kickoffs"
		Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label46
		'
		Me.Label46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label46.AutoSize = True
		Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label46.Location = New System.Drawing.Point(3, 72)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(120, 37)
		Me.Label46.TabIndex = 2
		Me.Label46.Text = "Other"
		Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label45
		'
		Me.Label45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label45.AutoSize = True
		Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label45.Location = New System.Drawing.Point(3, 36)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(120, 36)
		Me.Label45.TabIndex = 1
		Me.Label45.Text = "Punts"
		Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'numTBKickoff
		'
		Me.numTBKickoff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numTBKickoff.Location = New System.Drawing.Point(129, 3)
		Me.numTBKickoff.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
		Me.numTBKickoff.Name = "numTBKickoff"
		Me.numTBKickoff.Size = New System.Drawing.Size(69, 21)
		Me.numTBKickoff.TabIndex = 3
		Me.numTBKickoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.numTBKickoff.Value = New Decimal(New Integer() {20, 0, 0, 0})
		'
		'txtIPAddress
		'
		Me.txtIPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIPAddress.Location = New System.Drawing.Point(344, 463)
		Me.txtIPAddress.Name = "txtIPAddress"
		Me.txtIPAddress.Size = New System.Drawing.Size(240, 21)
		Me.txtIPAddress.TabIndex = 21
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.TableLayoutPanel14)
		Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(5)
		Me.TabPage2.Size = New System.Drawing.Size(1195, 604)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Penalty Options"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'TableLayoutPanel14
		'
		Me.TableLayoutPanel14.ColumnCount = 2
		Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel19, 1, 1)
		Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel18, 0, 1)
		Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel16, 1, 0)
		Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel15, 0, 0)
		Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel14.Location = New System.Drawing.Point(5, 5)
		Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
		Me.TableLayoutPanel14.RowCount = 2
		Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
		Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
		Me.TableLayoutPanel14.Size = New System.Drawing.Size(1185, 594)
		Me.TableLayoutPanel14.TabIndex = 54
		'
		'TableLayoutPanel19
		'
		Me.TableLayoutPanel19.ColumnCount = 2
		Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel19.Controls.Add(Me.Label21, 0, 0)
		Me.TableLayoutPanel19.Controls.Add(Me.Label23, 0, 4)
		Me.TableLayoutPanel19.Controls.Add(Me.Label22, 0, 2)
		Me.TableLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel19.Location = New System.Drawing.Point(595, 418)
		Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
		Me.TableLayoutPanel19.RowCount = 8
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel19.Size = New System.Drawing.Size(587, 173)
		Me.TableLayoutPanel19.TabIndex = 3
		'
		'Label21
		'
		Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel19.SetColumnSpan(Me.Label21, 2)
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label21.Location = New System.Drawing.Point(3, 0)
		Me.Label21.Name = "Label21"
		Me.TableLayoutPanel19.SetRowSpan(Me.Label21, 2)
		Me.Label21.Size = New System.Drawing.Size(581, 42)
		Me.Label21.TabIndex = 45
		Me.Label21.Text = "Yardage value of 0...penalty does not apply to this season"
		'
		'Label23
		'
		Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel19.SetColumnSpan(Me.Label23, 2)
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label23.Location = New System.Drawing.Point(3, 84)
		Me.Label23.Name = "Label23"
		Me.TableLayoutPanel19.SetRowSpan(Me.Label23, 2)
		Me.Label23.Size = New System.Drawing.Size(581, 42)
		Me.Label23.TabIndex = 47
		Me.Label23.Text = "When finished, click on the  ""Game Options"" tab"
		'
		'Label22
		'
		Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel19.SetColumnSpan(Me.Label22, 2)
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label22.Location = New System.Drawing.Point(3, 42)
		Me.Label22.Name = "Label22"
		Me.TableLayoutPanel19.SetRowSpan(Me.Label22, 2)
		Me.Label22.Size = New System.Drawing.Size(581, 42)
		Me.Label22.TabIndex = 46
		Me.Label22.Text = "Yardage value of 20...yardage is spot of foul"
		'
		'TableLayoutPanel18
		'
		Me.TableLayoutPanel18.ColumnCount = 3
		Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
		Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
		Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
		Me.TableLayoutPanel18.Controls.Add(Me.Label29, 0, 0)
		Me.TableLayoutPanel18.Controls.Add(Me.Label28, 2, 2)
		Me.TableLayoutPanel18.Controls.Add(Me.chkKOB, 0, 2)
		Me.TableLayoutPanel18.Controls.Add(Me.numKOB, 1, 2)
		Me.TableLayoutPanel18.Controls.Add(Me.Label26, 0, 1)
		Me.TableLayoutPanel18.Controls.Add(Me.Label27, 1, 1)
		Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel18.Location = New System.Drawing.Point(3, 418)
		Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
		Me.TableLayoutPanel18.RowCount = 3
		Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.TableLayoutPanel18.Size = New System.Drawing.Size(586, 173)
		Me.TableLayoutPanel18.TabIndex = 2
		'
		'Label29
		'
		Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel18.SetColumnSpan(Me.Label29, 3)
		Me.Label29.Location = New System.Drawing.Point(3, 0)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(580, 57)
		Me.Label29.TabIndex = 49
		Me.Label29.Text = "Kicking Penalties"
		'
		'Label28
		'
		Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.Location = New System.Drawing.Point(177, 114)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(406, 59)
		Me.Label28.TabIndex = 50
		Me.Label28.Text = "Kickoff Out of Bounds (- means ball is placed behind original spot)"
		'
		'chkKOB
		'
		Me.chkKOB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkKOB.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkKOB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkKOB.Location = New System.Drawing.Point(3, 117)
		Me.chkKOB.Name = "chkKOB"
		Me.chkKOB.Size = New System.Drawing.Size(81, 53)
		Me.chkKOB.TabIndex = 53
		'
		'numKOB
		'
		Me.numKOB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numKOB.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numKOB.Location = New System.Drawing.Point(90, 117)
		Me.numKOB.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
		Me.numKOB.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
		Me.numKOB.Name = "numKOB"
		Me.numKOB.Size = New System.Drawing.Size(81, 21)
		Me.numKOB.TabIndex = 48
		'
		'Label26
		'
		Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label26.Location = New System.Drawing.Point(3, 57)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(81, 57)
		Me.Label26.TabIndex = 52
		Me.Label26.Text = "Rekick?"
		'
		'Label27
		'
		Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label27.Location = New System.Drawing.Point(90, 57)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(81, 57)
		Me.Label27.TabIndex = 51
		Me.Label27.Text = "Yardage"
		'
		'TableLayoutPanel16
		'
		Me.TableLayoutPanel16.ColumnCount = 3
		Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
		Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
		Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
		Me.TableLayoutPanel16.Controls.Add(Me.Label19, 0, 0)
		Me.TableLayoutPanel16.Controls.Add(Me.Label11, 0, 1)
		Me.TableLayoutPanel16.Controls.Add(Me.Label12, 1, 1)
		Me.TableLayoutPanel16.Controls.Add(Me.numDHolding, 1, 2)
		Me.TableLayoutPanel16.Controls.Add(Me.Label18, 2, 2)
		Me.TableLayoutPanel16.Controls.Add(Me.numDOffsides, 1, 4)
		Me.TableLayoutPanel16.Controls.Add(Me.chkDHolding, 0, 2)
		Me.TableLayoutPanel16.Controls.Add(Me.numDPassInterference, 1, 8)
		Me.TableLayoutPanel16.Controls.Add(Me.chkDTooManyMen, 0, 3)
		Me.TableLayoutPanel16.Controls.Add(Me.Label17, 2, 4)
		Me.TableLayoutPanel16.Controls.Add(Me.numDFaceMaskMajor, 1, 6)
		Me.TableLayoutPanel16.Controls.Add(Me.numDTooManyMen, 1, 3)
		Me.TableLayoutPanel16.Controls.Add(Me.numDFaceMaskMinor, 1, 5)
		Me.TableLayoutPanel16.Controls.Add(Me.chkDOffsides, 0, 4)
		Me.TableLayoutPanel16.Controls.Add(Me.numDPersonalFoul, 1, 7)
		Me.TableLayoutPanel16.Controls.Add(Me.chkDFaceMaskMinor, 0, 5)
		Me.TableLayoutPanel16.Controls.Add(Me.Label16, 2, 8)
		Me.TableLayoutPanel16.Controls.Add(Me.chkDPassInterference, 0, 8)
		Me.TableLayoutPanel16.Controls.Add(Me.Label15, 2, 3)
		Me.TableLayoutPanel16.Controls.Add(Me.Label14, 2, 5)
		Me.TableLayoutPanel16.Controls.Add(Me.chkDFaceMaskMajor, 0, 6)
		Me.TableLayoutPanel16.Controls.Add(Me.Label13, 2, 7)
		Me.TableLayoutPanel16.Controls.Add(Me.Label20, 2, 6)
		Me.TableLayoutPanel16.Controls.Add(Me.chkDPersonalFoul, 0, 7)
		Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel16.Location = New System.Drawing.Point(595, 3)
		Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
		Me.TableLayoutPanel16.RowCount = 9
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.TableLayoutPanel16.Size = New System.Drawing.Size(587, 409)
		Me.TableLayoutPanel16.TabIndex = 1
		'
		'Label19
		'
		Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel16.SetColumnSpan(Me.Label19, 3)
		Me.Label19.Location = New System.Drawing.Point(3, 0)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(581, 45)
		Me.Label19.TabIndex = 22
		Me.Label19.Text = "Defensive Penalties"
		'
		'Label11
		'
		Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label11.Location = New System.Drawing.Point(3, 45)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(82, 45)
		Me.Label11.TabIndex = 35
		Me.Label11.Text = "Automatic 1st Down"
		'
		'Label12
		'
		Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label12.Location = New System.Drawing.Point(91, 45)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(82, 45)
		Me.Label12.TabIndex = 34
		Me.Label12.Text = "Yardage"
		'
		'numDHolding
		'
		Me.numDHolding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numDHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDHolding.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDHolding.Location = New System.Drawing.Point(91, 93)
		Me.numDHolding.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numDHolding.Name = "numDHolding"
		Me.numDHolding.Size = New System.Drawing.Size(82, 20)
		Me.numDHolding.TabIndex = 21
		Me.numDHolding.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label18
		'
		Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.Location = New System.Drawing.Point(179, 90)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(405, 45)
		Me.Label18.TabIndex = 23
		Me.Label18.Text = "Holding/Illegal Contact"
		'
		'numDOffsides
		'
		Me.numDOffsides.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numDOffsides.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDOffsides.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDOffsides.Location = New System.Drawing.Point(91, 183)
		Me.numDOffsides.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numDOffsides.Name = "numDOffsides"
		Me.numDOffsides.Size = New System.Drawing.Size(82, 20)
		Me.numDOffsides.TabIndex = 24
		Me.numDOffsides.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'chkDHolding
		'
		Me.chkDHolding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkDHolding.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkDHolding.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkDHolding.Location = New System.Drawing.Point(3, 93)
		Me.chkDHolding.Name = "chkDHolding"
		Me.chkDHolding.Size = New System.Drawing.Size(82, 39)
		Me.chkDHolding.TabIndex = 36
		'
		'numDPassInterference
		'
		Me.numDPassInterference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numDPassInterference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDPassInterference.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDPassInterference.Location = New System.Drawing.Point(91, 363)
		Me.numDPassInterference.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numDPassInterference.Name = "numDPassInterference"
		Me.numDPassInterference.Size = New System.Drawing.Size(82, 20)
		Me.numDPassInterference.TabIndex = 26
		Me.numDPassInterference.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'chkDTooManyMen
		'
		Me.chkDTooManyMen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkDTooManyMen.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkDTooManyMen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkDTooManyMen.Location = New System.Drawing.Point(3, 138)
		Me.chkDTooManyMen.Name = "chkDTooManyMen"
		Me.chkDTooManyMen.Size = New System.Drawing.Size(82, 39)
		Me.chkDTooManyMen.TabIndex = 39
		'
		'Label17
		'
		Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.Location = New System.Drawing.Point(179, 180)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(405, 45)
		Me.Label17.TabIndex = 25
		Me.Label17.Text = "Offsides/Encroachment"
		'
		'numDFaceMaskMajor
		'
		Me.numDFaceMaskMajor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numDFaceMaskMajor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDFaceMaskMajor.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDFaceMaskMajor.Location = New System.Drawing.Point(91, 273)
		Me.numDFaceMaskMajor.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numDFaceMaskMajor.Name = "numDFaceMaskMajor"
		Me.numDFaceMaskMajor.Size = New System.Drawing.Size(82, 20)
		Me.numDFaceMaskMajor.TabIndex = 42
		Me.numDFaceMaskMajor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'numDTooManyMen
		'
		Me.numDTooManyMen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numDTooManyMen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDTooManyMen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDTooManyMen.Location = New System.Drawing.Point(91, 138)
		Me.numDTooManyMen.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numDTooManyMen.Name = "numDTooManyMen"
		Me.numDTooManyMen.Size = New System.Drawing.Size(82, 20)
		Me.numDTooManyMen.TabIndex = 28
		Me.numDTooManyMen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'numDFaceMaskMinor
		'
		Me.numDFaceMaskMinor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numDFaceMaskMinor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDFaceMaskMinor.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDFaceMaskMinor.Location = New System.Drawing.Point(91, 228)
		Me.numDFaceMaskMinor.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numDFaceMaskMinor.Name = "numDFaceMaskMinor"
		Me.numDFaceMaskMinor.Size = New System.Drawing.Size(82, 20)
		Me.numDFaceMaskMinor.TabIndex = 30
		Me.numDFaceMaskMinor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'chkDOffsides
		'
		Me.chkDOffsides.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkDOffsides.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkDOffsides.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkDOffsides.Location = New System.Drawing.Point(3, 183)
		Me.chkDOffsides.Name = "chkDOffsides"
		Me.chkDOffsides.Size = New System.Drawing.Size(82, 39)
		Me.chkDOffsides.TabIndex = 37
		'
		'numDPersonalFoul
		'
		Me.numDPersonalFoul.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numDPersonalFoul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDPersonalFoul.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDPersonalFoul.Location = New System.Drawing.Point(91, 318)
		Me.numDPersonalFoul.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numDPersonalFoul.Name = "numDPersonalFoul"
		Me.numDPersonalFoul.Size = New System.Drawing.Size(82, 20)
		Me.numDPersonalFoul.TabIndex = 32
		Me.numDPersonalFoul.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'chkDFaceMaskMinor
		'
		Me.chkDFaceMaskMinor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkDFaceMaskMinor.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkDFaceMaskMinor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkDFaceMaskMinor.Location = New System.Drawing.Point(3, 228)
		Me.chkDFaceMaskMinor.Name = "chkDFaceMaskMinor"
		Me.chkDFaceMaskMinor.Size = New System.Drawing.Size(82, 39)
		Me.chkDFaceMaskMinor.TabIndex = 40
		'
		'Label16
		'
		Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.Location = New System.Drawing.Point(179, 360)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(405, 49)
		Me.Label16.TabIndex = 27
		Me.Label16.Text = "Pass Interference"
		'
		'chkDPassInterference
		'
		Me.chkDPassInterference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkDPassInterference.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkDPassInterference.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkDPassInterference.Location = New System.Drawing.Point(3, 363)
		Me.chkDPassInterference.Name = "chkDPassInterference"
		Me.chkDPassInterference.Size = New System.Drawing.Size(82, 43)
		Me.chkDPassInterference.TabIndex = 38
		'
		'Label15
		'
		Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.Location = New System.Drawing.Point(179, 135)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(405, 45)
		Me.Label15.TabIndex = 29
		Me.Label15.Text = "Too Many Men on the Field"
		'
		'Label14
		'
		Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.Location = New System.Drawing.Point(179, 225)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(405, 45)
		Me.Label14.TabIndex = 31
		Me.Label14.Text = "Face Mask (Minor)"
		'
		'chkDFaceMaskMajor
		'
		Me.chkDFaceMaskMajor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkDFaceMaskMajor.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkDFaceMaskMajor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkDFaceMaskMajor.Location = New System.Drawing.Point(3, 273)
		Me.chkDFaceMaskMajor.Name = "chkDFaceMaskMajor"
		Me.chkDFaceMaskMajor.Size = New System.Drawing.Size(82, 39)
		Me.chkDFaceMaskMajor.TabIndex = 44
		'
		'Label13
		'
		Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(179, 315)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(405, 45)
		Me.Label13.TabIndex = 33
		Me.Label13.Text = "Personal Foul"
		'
		'Label20
		'
		Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.Location = New System.Drawing.Point(179, 270)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(405, 45)
		Me.Label20.TabIndex = 43
		Me.Label20.Text = "Face Mask (Major)"
		'
		'chkDPersonalFoul
		'
		Me.chkDPersonalFoul.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkDPersonalFoul.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkDPersonalFoul.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkDPersonalFoul.Location = New System.Drawing.Point(3, 318)
		Me.chkDPersonalFoul.Name = "chkDPersonalFoul"
		Me.chkDPersonalFoul.Size = New System.Drawing.Size(82, 39)
		Me.chkDPersonalFoul.TabIndex = 41
		'
		'TableLayoutPanel15
		'
		Me.TableLayoutPanel15.ColumnCount = 3
		Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
		Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
		Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
		Me.TableLayoutPanel15.Controls.Add(Me.Label2, 0, 0)
		Me.TableLayoutPanel15.Controls.Add(Me.Label10, 0, 1)
		Me.TableLayoutPanel15.Controls.Add(Me.Label9, 1, 1)
		Me.TableLayoutPanel15.Controls.Add(Me.chkOHolding, 0, 2)
		Me.TableLayoutPanel15.Controls.Add(Me.chkOFalseStart, 0, 3)
		Me.TableLayoutPanel15.Controls.Add(Me.chkOPassInterference, 0, 4)
		Me.TableLayoutPanel15.Controls.Add(Me.chkODelay, 0, 5)
		Me.TableLayoutPanel15.Controls.Add(Me.chkOGrounding, 0, 6)
		Me.TableLayoutPanel15.Controls.Add(Me.chkOPersonalFoul, 0, 7)
		Me.TableLayoutPanel15.Controls.Add(Me.numOHolding, 1, 2)
		Me.TableLayoutPanel15.Controls.Add(Me.numOFalseStart, 1, 3)
		Me.TableLayoutPanel15.Controls.Add(Me.numOPassInterference, 1, 4)
		Me.TableLayoutPanel15.Controls.Add(Me.numODelay, 1, 5)
		Me.TableLayoutPanel15.Controls.Add(Me.numOGrounding, 1, 6)
		Me.TableLayoutPanel15.Controls.Add(Me.numOPersonalFoul, 1, 7)
		Me.TableLayoutPanel15.Controls.Add(Me.Label3, 2, 2)
		Me.TableLayoutPanel15.Controls.Add(Me.Label4, 2, 3)
		Me.TableLayoutPanel15.Controls.Add(Me.Label5, 2, 4)
		Me.TableLayoutPanel15.Controls.Add(Me.Label6, 2, 5)
		Me.TableLayoutPanel15.Controls.Add(Me.Label7, 2, 6)
		Me.TableLayoutPanel15.Controls.Add(Me.Label8, 2, 7)
		Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel15.Location = New System.Drawing.Point(3, 3)
		Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
		Me.TableLayoutPanel15.RowCount = 8
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.TableLayoutPanel15.Size = New System.Drawing.Size(586, 409)
		Me.TableLayoutPanel15.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel15.SetColumnSpan(Me.Label2, 3)
		Me.Label2.Location = New System.Drawing.Point(3, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(580, 51)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "Offensive Penalties"
		'
		'Label10
		'
		Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label10.Location = New System.Drawing.Point(3, 51)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(81, 51)
		Me.Label10.TabIndex = 14
		Me.Label10.Text = "Loss of Down"
		'
		'Label9
		'
		Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
		Me.Label9.Location = New System.Drawing.Point(90, 51)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(81, 51)
		Me.Label9.TabIndex = 13
		Me.Label9.Text = "Yardage"
		'
		'chkOHolding
		'
		Me.chkOHolding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkOHolding.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkOHolding.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkOHolding.Location = New System.Drawing.Point(3, 105)
		Me.chkOHolding.Name = "chkOHolding"
		Me.chkOHolding.Size = New System.Drawing.Size(81, 45)
		Me.chkOHolding.TabIndex = 15
		'
		'chkOFalseStart
		'
		Me.chkOFalseStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkOFalseStart.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkOFalseStart.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkOFalseStart.Location = New System.Drawing.Point(3, 156)
		Me.chkOFalseStart.Name = "chkOFalseStart"
		Me.chkOFalseStart.Size = New System.Drawing.Size(81, 45)
		Me.chkOFalseStart.TabIndex = 16
		'
		'chkOPassInterference
		'
		Me.chkOPassInterference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkOPassInterference.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkOPassInterference.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkOPassInterference.Location = New System.Drawing.Point(3, 207)
		Me.chkOPassInterference.Name = "chkOPassInterference"
		Me.chkOPassInterference.Size = New System.Drawing.Size(81, 45)
		Me.chkOPassInterference.TabIndex = 17
		'
		'chkODelay
		'
		Me.chkODelay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkODelay.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkODelay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkODelay.Location = New System.Drawing.Point(3, 258)
		Me.chkODelay.Name = "chkODelay"
		Me.chkODelay.Size = New System.Drawing.Size(81, 45)
		Me.chkODelay.TabIndex = 18
		'
		'chkOGrounding
		'
		Me.chkOGrounding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkOGrounding.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkOGrounding.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkOGrounding.Location = New System.Drawing.Point(3, 309)
		Me.chkOGrounding.Name = "chkOGrounding"
		Me.chkOGrounding.Size = New System.Drawing.Size(81, 45)
		Me.chkOGrounding.TabIndex = 19
		'
		'chkOPersonalFoul
		'
		Me.chkOPersonalFoul.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.chkOPersonalFoul.CheckAlign = System.Drawing.ContentAlignment.TopCenter
		Me.chkOPersonalFoul.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.chkOPersonalFoul.Location = New System.Drawing.Point(3, 360)
		Me.chkOPersonalFoul.Name = "chkOPersonalFoul"
		Me.chkOPersonalFoul.Size = New System.Drawing.Size(81, 46)
		Me.chkOPersonalFoul.TabIndex = 20
		'
		'numOHolding
		'
		Me.numOHolding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numOHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numOHolding.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numOHolding.Location = New System.Drawing.Point(90, 105)
		Me.numOHolding.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numOHolding.Name = "numOHolding"
		Me.numOHolding.Size = New System.Drawing.Size(81, 19)
		Me.numOHolding.TabIndex = 0
		Me.numOHolding.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'numOFalseStart
		'
		Me.numOFalseStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numOFalseStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numOFalseStart.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numOFalseStart.Location = New System.Drawing.Point(90, 156)
		Me.numOFalseStart.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numOFalseStart.Name = "numOFalseStart"
		Me.numOFalseStart.Size = New System.Drawing.Size(81, 19)
		Me.numOFalseStart.TabIndex = 3
		Me.numOFalseStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'numOPassInterference
		'
		Me.numOPassInterference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.numOPassInterference.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numOPassInterference.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numOPassInterference.Location = New System.Drawing.Point(90, 207)
		Me.numOPassInterference.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.numOPassInterference.Name = "numOPassInterference"
		Me.numOPassInterference.Size = New System.Drawing.Size(81, 19)
		Me.numOPassInterference.TabIndex = 5
		Me.numOPassInterference.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'numODelay
		'
		Me.numODelay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
	End Sub
End Class
