Partial Public Class frmGameOptions
    ' Part 4 of the designer code: the controls that parts 1-3 create but do not set up, on the
    ' Time and Display pages.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '
        'numOGrounding
        '
        Me.numOGrounding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numOGrounding.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numOGrounding.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numOGrounding.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numOGrounding.Name = "numOGrounding"
        Me.numOGrounding.Size = New System.Drawing.Size(81, 19)
        Me.numOGrounding.TabIndex = 4
        Me.numOGrounding.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numOPersonalFoul
        '
        Me.numOPersonalFoul.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numOPersonalFoul.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numOPersonalFoul.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numOPersonalFoul.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numOPersonalFoul.Name = "numOPersonalFoul"
        Me.numOPersonalFoul.Size = New System.Drawing.Size(81, 19)
        Me.numOPersonalFoul.TabIndex = 5
        Me.numOPersonalFoul.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "yards"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "yards"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "yards"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "yards"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "yards"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "yards"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numODelay
        '
        Me.numODelay.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numODelay.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numODelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 3
        Me.TableLayoutPanel17.RowCount = 2
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.TabIndex = 7
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        '
        'GroupBox11
        '
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabIndex = 8
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Quarter Length"
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox11, 0, 0)
        '
        'GroupBox12
        '
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabIndex = 9
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Two-Minute Warning"
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox12, 1, 0)
        '
        'GroupBox13
        '
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabIndex = 10
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Stop Clock on First Down"
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox13, 2, 0)
        '
        'GroupBox7
        '
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Play Clock"
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox7, 0, 1)
        '
        'GroupBox6
        '
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Overtime"
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox6, 1, 1)
        '
        'GroupBox15
        '
        Me.GroupBox15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabIndex = 13
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Out of Bounds Stops the Clock (last minutes)"
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox15, 2, 1)
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.ColumnCount = 2
        Me.TableLayoutPanel20.RowCount = 3
        Me.TableLayoutPanel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.TabIndex = 14
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.GroupBox11.Controls.Add(Me.TableLayoutPanel20)
        '
        'Label24
        '
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "Quarter (minutes)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numTimeQuarter
        '
        Me.numTimeQuarter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numTimeQuarter.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTimeQuarter.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numTimeQuarter.Name = "numTimeQuarter"
        Me.numTimeQuarter.TabIndex = 16
        Me.numTimeQuarter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Overtime (minutes)"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numTimeQuarterOT
        '
        Me.numTimeQuarterOT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numTimeQuarterOT.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTimeQuarterOT.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numTimeQuarterOT.Name = "numTimeQuarterOT"
        Me.numTimeQuarterOT.TabIndex = 18
        Me.numTimeQuarterOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Time per play (+/- sec)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numTimePerPlayAdjuster
        '
        Me.numTimePerPlayAdjuster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numTimePerPlayAdjuster.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.numTimePerPlayAdjuster.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numTimePerPlayAdjuster.Name = "numTimePerPlayAdjuster"
        Me.numTimePerPlayAdjuster.TabIndex = 20
        Me.numTimePerPlayAdjuster.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TableLayoutPanel20.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.numTimeQuarter, 1, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.Label43, 0, 1)
        Me.TableLayoutPanel20.Controls.Add(Me.numTimeQuarterOT, 1, 1)
        Me.TableLayoutPanel20.Controls.Add(Me.Label25, 0, 2)
        Me.TableLayoutPanel20.Controls.Add(Me.numTimePerPlayAdjuster, 1, 2)
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.ColumnCount = 1
        Me.TableLayoutPanel21.RowCount = 2
        Me.TableLayoutPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.TabIndex = 21
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.GroupBox12.Controls.Add(Me.TableLayoutPanel21)
        '
        'rdo2MinYes
        '
        Me.rdo2MinYes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo2MinYes.Name = "rdo2MinYes"
        Me.rdo2MinYes.TabIndex = 22
        Me.rdo2MinYes.Text = "Yes"
        '
        'rdo2MinNo
        '
        Me.rdo2MinNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo2MinNo.Name = "rdo2MinNo"
        Me.rdo2MinNo.TabIndex = 23
        Me.rdo2MinNo.Text = "No"
        Me.TableLayoutPanel21.Controls.Add(Me.rdo2MinYes, 0, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.rdo2MinNo, 0, 1)
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.ColumnCount = 1
        Me.TableLayoutPanel22.RowCount = 2
        Me.TableLayoutPanel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.TabIndex = 24
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.GroupBox13.Controls.Add(Me.TableLayoutPanel22)
        '
        'rdoStop1stYes
        '
        Me.rdoStop1stYes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoStop1stYes.Name = "rdoStop1stYes"
        Me.rdoStop1stYes.TabIndex = 25
        Me.rdoStop1stYes.Text = "Yes"
        '
        'rdoStop1stNo
        '
        Me.rdoStop1stNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoStop1stNo.Name = "rdoStop1stNo"
        Me.rdoStop1stNo.TabIndex = 26
        Me.rdoStop1stNo.Text = "No"
        Me.TableLayoutPanel22.Controls.Add(Me.rdoStop1stYes, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.rdoStop1stNo, 0, 1)
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.ColumnCount = 2
        Me.TableLayoutPanel23.RowCount = 3
        Me.TableLayoutPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.TabIndex = 27
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel23)
        '
        'rdoPlayClock25
        '
        Me.rdoPlayClock25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayClock25.Name = "rdoPlayClock25"
        Me.rdoPlayClock25.TabIndex = 28
        Me.rdoPlayClock25.Text = "25 seconds"
        Me.TableLayoutPanel23.Controls.Add(Me.rdoPlayClock25, 0, 0)
        '
        'rdoPlayClock30
        '
        Me.rdoPlayClock30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayClock30.Name = "rdoPlayClock30"
        Me.rdoPlayClock30.TabIndex = 29
        Me.rdoPlayClock30.Text = "30 seconds"
        Me.TableLayoutPanel23.Controls.Add(Me.rdoPlayClock30, 0, 1)
        '
        'rdoPlayClock35
        '
        Me.rdoPlayClock35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayClock35.Name = "rdoPlayClock35"
        Me.rdoPlayClock35.TabIndex = 30
        Me.rdoPlayClock35.Text = "35 seconds"
        Me.TableLayoutPanel23.Controls.Add(Me.rdoPlayClock35, 0, 2)
        '
        'rdoPlayClock40
        '
        Me.rdoPlayClock40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayClock40.Name = "rdoPlayClock40"
        Me.rdoPlayClock40.TabIndex = 31
        Me.rdoPlayClock40.Text = "40 seconds"
        Me.TableLayoutPanel23.Controls.Add(Me.rdoPlayClock40, 1, 0)
        '
        'rdoPlayClock45
        '
        Me.rdoPlayClock45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayClock45.Name = "rdoPlayClock45"
        Me.rdoPlayClock45.TabIndex = 32
        Me.rdoPlayClock45.Text = "45 seconds"
        Me.TableLayoutPanel23.Controls.Add(Me.rdoPlayClock45, 1, 1)
        '
        'rdoPlayClock50
        '
        Me.rdoPlayClock50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayClock50.Name = "rdoPlayClock50"
        Me.rdoPlayClock50.TabIndex = 33
        Me.rdoPlayClock50.Text = "50 seconds"
        Me.TableLayoutPanel23.Controls.Add(Me.rdoPlayClock50, 1, 2)
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.ColumnCount = 1
        Me.TableLayoutPanel24.RowCount = 5
        Me.TableLayoutPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.TabIndex = 34
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel24)
        '
        'rdoOTNone
        '
        Me.rdoOTNone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoOTNone.Name = "rdoOTNone"
        Me.rdoOTNone.TabIndex = 35
        Me.rdoOTNone.Text = "None"
        Me.TableLayoutPanel24.Controls.Add(Me.rdoOTNone, 0, 0)
        '
        'rdoOTOne
        '
        Me.rdoOTOne.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoOTOne.Name = "rdoOTOne"
        Me.rdoOTOne.TabIndex = 36
        Me.rdoOTOne.Text = "One period"
        Me.TableLayoutPanel24.Controls.Add(Me.rdoOTOne, 0, 1)
        '
        'rdoOTContinuous
        '
        Me.rdoOTContinuous.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoOTContinuous.Name = "rdoOTContinuous"
        Me.rdoOTContinuous.TabIndex = 37
        Me.rdoOTContinuous.Text = "Continuous"
        Me.TableLayoutPanel24.Controls.Add(Me.rdoOTContinuous, 0, 2)
        '
        'rdoOT2013
        '
        Me.rdoOT2013.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoOT2013.Name = "rdoOT2013"
        Me.rdoOT2013.TabIndex = 38
        Me.rdoOT2013.Text = "2013 rules"
        Me.TableLayoutPanel24.Controls.Add(Me.rdoOT2013, 0, 3)
        '
        'rdoOT2013Continuous
        '
        Me.rdoOT2013Continuous.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoOT2013Continuous.Name = "rdoOT2013Continuous"
        Me.rdoOT2013Continuous.TabIndex = 39
        Me.rdoOT2013Continuous.Text = "2013 rules, continuous"
        Me.TableLayoutPanel24.Controls.Add(Me.rdoOT2013Continuous, 0, 4)
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.ColumnCount = 2
        Me.TableLayoutPanel25.RowCount = 5
        Me.TableLayoutPanel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.TabIndex = 40
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.GroupBox15.Controls.Add(Me.TableLayoutPanel25)
        '
        'Label35
        '
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 41
        Me.Label35.Text = "Quarter"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TableLayoutPanel25.Controls.Add(Me.Label35, 0, 0)
        '
        'Label36
        '
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 42
        Me.Label36.Text = "Quarter 1 (minutes)"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numQOB1
        '
        Me.numQOB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numQOB1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numQOB1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numQOB1.Name = "numQOB1"
        Me.numQOB1.TabIndex = 43
        Me.numQOB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TableLayoutPanel25.Controls.Add(Me.Label36, 0, 1)
        Me.TableLayoutPanel25.Controls.Add(Me.numQOB1, 1, 1)
        '
        'Label37
        '
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 44
        Me.Label37.Text = "Quarter 2 (minutes)"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numQOB2
        '
        Me.numQOB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numQOB2.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numQOB2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numQOB2.Name = "numQOB2"
        Me.numQOB2.TabIndex = 45
        Me.numQOB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TableLayoutPanel25.Controls.Add(Me.Label37, 0, 2)
        Me.TableLayoutPanel25.Controls.Add(Me.numQOB2, 1, 2)
        '
        'Label38
        '
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 46
        Me.Label38.Text = "Quarter 3 (minutes)"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numQOB3
        '
        Me.numQOB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numQOB3.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numQOB3.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numQOB3.Name = "numQOB3"
        Me.numQOB3.TabIndex = 47
        Me.numQOB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TableLayoutPanel25.Controls.Add(Me.Label38, 0, 3)
        Me.TableLayoutPanel25.Controls.Add(Me.numQOB3, 1, 3)
        '
        'Label39
        '
        Me.Label39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 48
        Me.Label39.Text = "Quarter 4 (minutes)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numQOB4
        '
        Me.numQOB4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numQOB4.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numQOB4.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numQOB4.Name = "numQOB4"
        Me.numQOB4.TabIndex = 49
        Me.numQOB4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TableLayoutPanel25.Controls.Add(Me.Label39, 0, 4)
        Me.TableLayoutPanel25.Controls.Add(Me.numQOB4, 1, 4)
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.ColumnCount = 2
        Me.TableLayoutPanel26.RowCount = 2
        Me.TableLayoutPanel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.TabIndex = 50
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        '
        'GroupBox14
        '
        Me.GroupBox14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabIndex = 51
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Play-by-Play"
        Me.TableLayoutPanel26.Controls.Add(Me.GroupBox14, 0, 0)
        '
        'GroupBox19
        '
        Me.GroupBox19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabIndex = 52
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Player Size on the Field"
        Me.TableLayoutPanel26.Controls.Add(Me.GroupBox19, 1, 0)
        '
        'GroupBox20
        '
        Me.GroupBox20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.TabIndex = 53
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Run and Field Goal Index"
        Me.TableLayoutPanel26.Controls.Add(Me.GroupBox20, 0, 1)
        '
        'TableLayoutPanel30
        '
        Me.TableLayoutPanel30.ColumnCount = 2
        Me.TableLayoutPanel30.RowCount = 2
        Me.TableLayoutPanel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel30.Name = "TableLayoutPanel30"
        Me.TableLayoutPanel30.TabIndex = 54
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel26.Controls.Add(Me.TableLayoutPanel30, 1, 1)
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.ColumnCount = 2
        Me.TableLayoutPanel27.RowCount = 2
        Me.TableLayoutPanel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.TabIndex = 55
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.GroupBox14.Controls.Add(Me.TableLayoutPanel27)
        '
        'Label30
        '
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 56
        Me.Label30.Text = "Delay (milliseconds)"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numPBPDelay
        '
        Me.numPBPDelay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numPBPDelay.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numPBPDelay.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numPBPDelay.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numPBPDelay.Name = "numPBPDelay"
        Me.numPBPDelay.TabIndex = 57
        Me.numPBPDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 58
        Me.Label31.Text = "Font size"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numPBPFontSize
        '
        Me.numPBPFontSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numPBPFontSize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numPBPFontSize.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numPBPFontSize.Name = "numPBPFontSize"
        Me.numPBPFontSize.TabIndex = 59
        Me.numPBPFontSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TableLayoutPanel27.Controls.Add(Me.Label30, 0, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.numPBPDelay, 1, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.Label31, 0, 1)
        Me.TableLayoutPanel27.Controls.Add(Me.numPBPFontSize, 1, 1)
        '
        'TableLayoutPanel28
        '
        Me.TableLayoutPanel28.ColumnCount = 1
        Me.TableLayoutPanel28.RowCount = 3
        Me.TableLayoutPanel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        Me.TableLayoutPanel28.TabIndex = 60
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.GroupBox19.Controls.Add(Me.TableLayoutPanel28)
        '
        'rdoPlayerSizeLg
        '
        Me.rdoPlayerSizeLg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayerSizeLg.Name = "rdoPlayerSizeLg"
        Me.rdoPlayerSizeLg.TabIndex = 61
        Me.rdoPlayerSizeLg.Text = "Large"
        Me.TableLayoutPanel28.Controls.Add(Me.rdoPlayerSizeLg, 0, 0)
        '
        'rdoPlayerSizeMd
        '
        Me.rdoPlayerSizeMd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayerSizeMd.Name = "rdoPlayerSizeMd"
        Me.rdoPlayerSizeMd.TabIndex = 62
        Me.rdoPlayerSizeMd.Text = "Medium"
        Me.TableLayoutPanel28.Controls.Add(Me.rdoPlayerSizeMd, 0, 1)
        '
        'rdoPlayerSizeSm
        '
        Me.rdoPlayerSizeSm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdoPlayerSizeSm.Name = "rdoPlayerSizeSm"
        Me.rdoPlayerSizeSm.TabIndex = 63
        Me.rdoPlayerSizeSm.Text = "Small"
        Me.TableLayoutPanel28.Controls.Add(Me.rdoPlayerSizeSm, 0, 2)
        '
        'TableLayoutPanel29
        '
        Me.TableLayoutPanel29.ColumnCount = 3
        Me.TableLayoutPanel29.RowCount = 2
        Me.TableLayoutPanel29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel29.Name = "TableLayoutPanel29"
        Me.TableLayoutPanel29.TabIndex = 64
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.GroupBox20.Controls.Add(Me.TableLayoutPanel29)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Run index"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 66
        Me.Label33.Text = "Field goal index"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'trkRunIndex
        '
        Me.trkRunIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trkRunIndex.Maximum = 10
        Me.trkRunIndex.Name = "trkRunIndex"
        Me.trkRunIndex.TabIndex = 67
        '
        'trkFGIndex
        '
        Me.trkFGIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trkFGIndex.Maximum = 10
        Me.trkFGIndex.Name = "trkFGIndex"
        Me.trkFGIndex.TabIndex = 68
        '
        'lblRunIndex
        '
        Me.lblRunIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRunIndex.Name = "lblRunIndex"
        Me.lblRunIndex.TabIndex = 69
        Me.lblRunIndex.Text = "5"
        Me.lblRunIndex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFGIndex
        '
        Me.lblFGIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFGIndex.Name = "lblFGIndex"
        Me.lblFGIndex.TabIndex = 70
        Me.lblFGIndex.Text = "5"
        Me.lblFGIndex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TableLayoutPanel29.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.trkRunIndex, 1, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.lblRunIndex, 2, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.Label33, 0, 1)
        Me.TableLayoutPanel29.Controls.Add(Me.trkFGIndex, 1, 1)
        Me.TableLayoutPanel29.Controls.Add(Me.lblFGIndex, 2, 1)
        '
        'Label47
        '
        Me.Label47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 71
        Me.Label47.Text = "Injury reducer"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numInjuryReducer
        '
        Me.numInjuryReducer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numInjuryReducer.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numInjuryReducer.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numInjuryReducer.Name = "numInjuryReducer"
        Me.numInjuryReducer.TabIndex = 72
        Me.numInjuryReducer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 73
        Me.Label40.Text = ""
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.TabIndex = 74
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TableLayoutPanel30.Controls.Add(Me.Label47, 0, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.numInjuryReducer, 1, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label40, 0, 1)
        Me.TableLayoutPanel30.Controls.Add(Me.NumericUpDown1, 1, 1)
        '
        'TableLayoutPanel42
        '
        Me.TableLayoutPanel42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel42.Name = "TableLayoutPanel42"
    End Sub
End Class
