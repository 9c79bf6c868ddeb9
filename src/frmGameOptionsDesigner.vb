Partial Public Class frmGameOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me.rdoMonthDec.Size = New System.Drawing.Size(107, 24)
        Me.rdoMonthDec.TabIndex = 4
        Me.rdoMonthDec.Text = "Dec"
        '
        'rdoMonthAug
        '
        Me.rdoMonthAug.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthAug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthAug.Location = New System.Drawing.Point(115, 27)
        Me.rdoMonthAug.Name = "rdoMonthAug"
        Me.rdoMonthAug.Size = New System.Drawing.Size(107, 18)
        Me.rdoMonthAug.TabIndex = 0
        Me.rdoMonthAug.Text = "Aug"
        '
        'rdoMonthSep
        '
        Me.rdoMonthSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthSep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthSep.Location = New System.Drawing.Point(115, 51)
        Me.rdoMonthSep.Name = "rdoMonthSep"
        Me.rdoMonthSep.Size = New System.Drawing.Size(107, 18)
        Me.rdoMonthSep.TabIndex = 1
        Me.rdoMonthSep.Text = "Sep"
        '
        'rdoMonthOct
        '
        Me.rdoMonthOct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthOct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthOct.Location = New System.Drawing.Point(115, 75)
        Me.rdoMonthOct.Name = "rdoMonthOct"
        Me.rdoMonthOct.Size = New System.Drawing.Size(107, 18)
        Me.rdoMonthOct.TabIndex = 2
        Me.rdoMonthOct.Text = "Oct"
        '
        'rdoMonthJan
        '
        Me.rdoMonthJan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthJan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthJan.Location = New System.Drawing.Point(3, 3)
        Me.rdoMonthJan.Name = "rdoMonthJan"
        Me.rdoMonthJan.Size = New System.Drawing.Size(106, 18)
        Me.rdoMonthJan.TabIndex = 5
        Me.rdoMonthJan.Text = "Jan"
        '
        'rdoMonthJuly
        '
        Me.rdoMonthJuly.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthJuly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthJuly.Location = New System.Drawing.Point(115, 3)
        Me.rdoMonthJuly.Name = "rdoMonthJuly"
        Me.rdoMonthJuly.Size = New System.Drawing.Size(107, 18)
        Me.rdoMonthJuly.TabIndex = 6
        Me.rdoMonthJuly.Text = "July"
        '
        'rdoMonthFeb
        '
        Me.rdoMonthFeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthFeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthFeb.Location = New System.Drawing.Point(3, 27)
        Me.rdoMonthFeb.Name = "rdoMonthFeb"
        Me.rdoMonthFeb.Size = New System.Drawing.Size(106, 18)
        Me.rdoMonthFeb.TabIndex = 7
        Me.rdoMonthFeb.Text = "Feb"
        '
        'rdoMonthMar
        '
        Me.rdoMonthMar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthMar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthMar.Location = New System.Drawing.Point(3, 51)
        Me.rdoMonthMar.Name = "rdoMonthMar"
        Me.rdoMonthMar.Size = New System.Drawing.Size(106, 18)
        Me.rdoMonthMar.TabIndex = 8
        Me.rdoMonthMar.Text = "Mar"
        '
        'rdoMonthApr
        '
        Me.rdoMonthApr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthApr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthApr.Location = New System.Drawing.Point(3, 75)
        Me.rdoMonthApr.Name = "rdoMonthApr"
        Me.rdoMonthApr.Size = New System.Drawing.Size(106, 18)
        Me.rdoMonthApr.TabIndex = 9
        Me.rdoMonthApr.Text = "Apr"
        '
        'rdoMonthMay
        '
        Me.rdoMonthMay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoMonthMay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMonthMay.Location = New System.Drawing.Point(3, 99)
        Me.rdoMonthMay.Name = "rdoMonthMay"
        Me.rdoMonthMay.Size = New System.Drawing.Size(106, 18)
        Me.rdoMonthMay.TabIndex = 10
        Me.rdoMonthMay.Text = "May"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(951, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Fatigue System:"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.rdoFatigueOn, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.rdoFatigueOff, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel42, 0, 2)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 17)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(225, 152)
        Me.TableLayoutPanel7.TabIndex = 4
        '
        'rdoFatigueOn
        '
        Me.rdoFatigueOn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoFatigueOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFatigueOn.Location = New System.Drawing.Point(3, 3)
        Me.rdoFatigueOn.Name = "rdoFatigueOn"
        Me.rdoFatigueOn.Size = New System.Drawing.Size(219, 44)
        Me.rdoFatigueOn.TabIndex = 1
        Me.rdoFatigueOn.Text = "On"
        '
        'rdoFatigueOff
        '
        Me.rdoFatigueOff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoFatigueOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFatigueOff.Location = New System.Drawing.Point(3, 53)
        Me.rdoFatigueOff.Name = "rdoFatigueOff"
        Me.rdoFatigueOff.Size = New System.Drawing.Size(219, 44)
        Me.rdoFatigueOff.TabIndex = 2
        Me.rdoFatigueOff.Text = "Off"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(951, 181)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox10.TabIndex = 9
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Weather Effects:"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.rdoWeatherOn, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.rdoWeatherOff, 0, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(225, 150)
        Me.TableLayoutPanel8.TabIndex = 4
        '
        'rdoWeatherOn
        '
        Me.rdoWeatherOn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoWeatherOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoWeatherOn.Location = New System.Drawing.Point(3, 3)
        Me.rdoWeatherOn.Name = "rdoWeatherOn"
        Me.rdoWeatherOn.Size = New System.Drawing.Size(219, 44)
        Me.rdoWeatherOn.TabIndex = 1
        Me.rdoWeatherOn.Text = "On"
        '
        'rdoWeatherOff
        '
        Me.rdoWeatherOff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoWeatherOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoWeatherOff.Location = New System.Drawing.Point(3, 53)
        Me.rdoWeatherOff.Name = "rdoWeatherOff"
        Me.rdoWeatherOff.Size = New System.Drawing.Size(219, 44)
        Me.rdoWeatherOff.TabIndex = 2
        Me.rdoWeatherOff.Text = "Off"
        '
        'grpVisitor
        '
        Me.grpVisitor.Controls.Add(Me.TableLayoutPanel9)
        Me.grpVisitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpVisitor.Location = New System.Drawing.Point(3, 181)
        Me.grpVisitor.Name = "grpVisitor"
        Me.TableLayoutPanel1.SetRowSpan(Me.grpVisitor, 2)
        Me.grpVisitor.Size = New System.Drawing.Size(231, 350)
        Me.grpVisitor.TabIndex = 10
        Me.grpVisitor.TabStop = False
        Me.grpVisitor.Text = "Visiting Coach:"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.rdoVCoachPre, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoVCoachHuman, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoVCoachExport, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.txtVCoach, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoVCoachTom, 0, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoVCoachBud, 0, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoVCoachJohn, 0, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.rdoVCoachChuck, 0, 6)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 8
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(225, 328)
        Me.TableLayoutPanel9.TabIndex = 9
        '
        'rdoVCoachPre
        '
        Me.rdoVCoachPre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachPre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachPre.Location = New System.Drawing.Point(3, 3)
        Me.rdoVCoachPre.Name = "rdoVCoachPre"
        Me.rdoVCoachPre.Size = New System.Drawing.Size(219, 35)
        Me.rdoVCoachPre.TabIndex = 1
        Me.rdoVCoachPre.Text = "Hired Coach"
        '
        'rdoVCoachHuman
        '
        Me.rdoVCoachHuman.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachHuman.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachHuman.Location = New System.Drawing.Point(3, 44)
        Me.rdoVCoachHuman.Name = "rdoVCoachHuman"
        Me.rdoVCoachHuman.Size = New System.Drawing.Size(219, 35)
        Me.rdoVCoachHuman.TabIndex = 2
        Me.rdoVCoachHuman.Text = "Human"
        '
        'rdoVCoachExport
        '
        Me.rdoVCoachExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachExport.Location = New System.Drawing.Point(3, 85)
        Me.rdoVCoachExport.Name = "rdoVCoachExport"
        Me.rdoVCoachExport.Size = New System.Drawing.Size(219, 35)
        Me.rdoVCoachExport.TabIndex = 3
        Me.rdoVCoachExport.Text = "Locate Exported Coach File"
        '
        'txtVCoach
        '
        Me.txtVCoach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtVCoach.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVCoach.Location = New System.Drawing.Point(3, 126)
        Me.txtVCoach.Name = "txtVCoach"
        Me.txtVCoach.Size = New System.Drawing.Size(219, 20)
        Me.txtVCoach.TabIndex = 8
        '
        'rdoVCoachTom
        '
        Me.rdoVCoachTom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachTom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachTom.Location = New System.Drawing.Point(3, 290)
        Me.rdoVCoachTom.Name = "rdoVCoachTom"
        Me.rdoVCoachTom.Size = New System.Drawing.Size(219, 35)
        Me.rdoVCoachTom.TabIndex = 7
        Me.rdoVCoachTom.Text = "Tom (HOF generic)"
        '
        'rdoVCoachBud
        '
        Me.rdoVCoachBud.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachBud.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachBud.Location = New System.Drawing.Point(3, 167)
        Me.rdoVCoachBud.Name = "rdoVCoachBud"
        Me.rdoVCoachBud.Size = New System.Drawing.Size(219, 35)
        Me.rdoVCoachBud.TabIndex = 4
        Me.rdoVCoachBud.Text = "Bud (HOF generic)"
        '
        'rdoVCoachJohn
        '
        Me.rdoVCoachJohn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachJohn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachJohn.Location = New System.Drawing.Point(3, 208)
        Me.rdoVCoachJohn.Name = "rdoVCoachJohn"
        Me.rdoVCoachJohn.Size = New System.Drawing.Size(219, 35)
        Me.rdoVCoachJohn.TabIndex = 5
        Me.rdoVCoachJohn.Text = "John (HOF generic)"
        '
        'rdoVCoachChuck
        '
        Me.rdoVCoachChuck.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachChuck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachChuck.Location = New System.Drawing.Point(3, 249)
        Me.rdoVCoachChuck.Name = "rdoVCoachChuck"
        Me.rdoVCoachChuck.Size = New System.Drawing.Size(219, 35)
        Me.rdoVCoachChuck.TabIndex = 6
        Me.rdoVCoachChuck.Text = "Chuck (HOF generic)"
        '
        'grpHome
        '
        Me.grpHome.Controls.Add(Me.TableLayoutPanel10)
        Me.grpHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHome.Location = New System.Drawing.Point(240, 181)
        Me.grpHome.Name = "grpHome"
        Me.TableLayoutPanel1.SetRowSpan(Me.grpHome, 2)
        Me.grpHome.Size = New System.Drawing.Size(231, 350)
        Me.grpHome.TabIndex = 11
        Me.grpHome.TabStop = False
        Me.grpHome.Text = "Home Coach:"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.rdoHCoachTom, 0, 7)
        Me.TableLayoutPanel10.Controls.Add(Me.rdoHCoachPre, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.rdoHCoachHuman, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.rdoHCoachExport, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.txtHCoach, 0, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.rdoHCoachChuck, 0, 6)
        Me.TableLayoutPanel10.Controls.Add(Me.rdoHCoachBud, 0, 4)
        Me.TableLayoutPanel10.Controls.Add(Me.rdoHCoachJohn, 0, 5)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 8
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(225, 328)
        Me.TableLayoutPanel10.TabIndex = 9
        '
        'rdoHCoachTom
        '
        Me.rdoHCoachTom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachTom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachTom.Location = New System.Drawing.Point(3, 290)
        Me.rdoHCoachTom.Name = "rdoHCoachTom"
        Me.rdoHCoachTom.Size = New System.Drawing.Size(219, 35)
        Me.rdoHCoachTom.TabIndex = 7
        Me.rdoHCoachTom.Text = "Tom (HOF generic)"
        '
        'rdoHCoachPre
        '
        Me.rdoHCoachPre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachPre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachPre.Location = New System.Drawing.Point(3, 3)
        Me.rdoHCoachPre.Name = "rdoHCoachPre"
        Me.rdoHCoachPre.Size = New System.Drawing.Size(219, 35)
        Me.rdoHCoachPre.TabIndex = 1
        Me.rdoHCoachPre.Text = "Hired Coach"
        '
        'rdoHCoachHuman
        '
        Me.rdoHCoachHuman.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachHuman.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachHuman.Location = New System.Drawing.Point(3, 44)
        Me.rdoHCoachHuman.Name = "rdoHCoachHuman"
        Me.rdoHCoachHuman.Size = New System.Drawing.Size(219, 35)
        Me.rdoHCoachHuman.TabIndex = 2
        Me.rdoHCoachHuman.Text = "Human"
        '
        'rdoHCoachExport
        '
        Me.rdoHCoachExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachExport.Location = New System.Drawing.Point(3, 85)
        Me.rdoHCoachExport.Name = "rdoHCoachExport"
        Me.rdoHCoachExport.Size = New System.Drawing.Size(219, 35)
        Me.rdoHCoachExport.TabIndex = 3
        Me.rdoHCoachExport.Text = "Locate Exported Coach File"
        '
        'txtHCoach
        '
        Me.txtHCoach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHCoach.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHCoach.Location = New System.Drawing.Point(3, 126)
        Me.txtHCoach.Name = "txtHCoach"
        Me.txtHCoach.Size = New System.Drawing.Size(219, 20)
        Me.txtHCoach.TabIndex = 8
        '
        'rdoHCoachChuck
        '
        Me.rdoHCoachChuck.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachChuck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachChuck.Location = New System.Drawing.Point(3, 249)
        Me.rdoHCoachChuck.Name = "rdoHCoachChuck"
        Me.rdoHCoachChuck.Size = New System.Drawing.Size(219, 35)
        Me.rdoHCoachChuck.TabIndex = 6
        Me.rdoHCoachChuck.Text = "Chuck (HOF generic)"
        '
        'rdoHCoachBud
        '
        Me.rdoHCoachBud.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachBud.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachBud.Location = New System.Drawing.Point(3, 167)
        Me.rdoHCoachBud.Name = "rdoHCoachBud"
        Me.rdoHCoachBud.Size = New System.Drawing.Size(219, 35)
        Me.rdoHCoachBud.TabIndex = 4
        Me.rdoHCoachBud.Text = "Bud (HOF generic)"
        '
        'rdoHCoachJohn
        '
        Me.rdoHCoachJohn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachJohn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachJohn.Location = New System.Drawing.Point(3, 208)
        Me.rdoHCoachJohn.Name = "rdoHCoachJohn"
        Me.rdoHCoachJohn.Size = New System.Drawing.Size(219, 35)
        Me.rdoHCoachJohn.TabIndex = 5
        Me.rdoHCoachJohn.Text = "John (HOF generic)"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(182, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(173, 31)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(24, 432)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(24, 20)
        Me.TextBox3.TabIndex = 17
        Me.TextBox3.Visible = False
        '
        'TabControl1
        '
        Me.TableLayoutPanel37.SetColumnSpan(Me.TabControl1, 3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 25)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1203, 630)
        Me.TabControl1.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Controls.Add(Me.txtIPAddress)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(5)
        Me.TabPage1.Size = New System.Drawing.Size(1195, 604)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Game Options"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboIPAddress, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label32, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox5, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox9, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.grpVisitor, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.grpHome, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox10, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox8, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel34, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox22, 3, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1185, 594)
        Me.TableLayoutPanel1.TabIndex = 23
        '
        'cboIPAddress
        '
        Me.cboIPAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cboIPAddress, 2)
        Me.cboIPAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIPAddress.Location = New System.Drawing.Point(3, 566)
        Me.cboIPAddress.Name = "cboIPAddress"
        Me.cboIPAddress.Size = New System.Drawing.Size(468, 23)
        Me.cboIPAddress.TabIndex = 20
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label32, 2)
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 534)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(468, 29)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "Choose an available IP Address:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TableLayoutPanel34
        '
        Me.TableLayoutPanel34.ColumnCount = 1
        Me.TableLayoutPanel34.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel34.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel34.Controls.Add(Me.GroupBox17, 0, 0)
        Me.TableLayoutPanel34.Controls.Add(Me.GroupBox18, 0, 1)
        Me.TableLayoutPanel34.Controls.Add(Me.GroupBox16, 0, 2)
        Me.TableLayoutPanel34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel34.Location = New System.Drawing.Point(477, 181)
        Me.TableLayoutPanel34.Name = "TableLayoutPanel34"
        Me.TableLayoutPanel34.RowCount = 3
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel34, 2)
        Me.TableLayoutPanel34.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel34.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel34.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel34.Size = New System.Drawing.Size(231, 350)
        Me.TableLayoutPanel34.TabIndex = 27
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.TableLayoutPanel31)
        Me.GroupBox17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(225, 110)
        Me.GroupBox17.TabIndex = 24
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Vis Coach Runs:"
        '
        'TableLayoutPanel31
        '
        Me.TableLayoutPanel31.ColumnCount = 1
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel31.Controls.Add(Me.rdoVCoachBoth, 0, 2)
        Me.TableLayoutPanel31.Controls.Add(Me.rdoVCoachOff, 0, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.rdoVCoachDef, 0, 1)
        Me.TableLayoutPanel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel31.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel31.Name = "TableLayoutPanel31"
        Me.TableLayoutPanel31.RowCount = 3
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel31.Size = New System.Drawing.Size(219, 88)
        Me.TableLayoutPanel31.TabIndex = 5
        '
        'rdoVCoachBoth
        '
        Me.rdoVCoachBoth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachBoth.Checked = True
        Me.rdoVCoachBoth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachBoth.Location = New System.Drawing.Point(3, 61)
        Me.rdoVCoachBoth.Name = "rdoVCoachBoth"
        Me.rdoVCoachBoth.Size = New System.Drawing.Size(213, 24)
        Me.rdoVCoachBoth.TabIndex = 2
        Me.rdoVCoachBoth.TabStop = True
        Me.rdoVCoachBoth.Text = "Offense and Defense"
        '
        'rdoVCoachOff
        '
        Me.rdoVCoachOff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachOff.Location = New System.Drawing.Point(3, 3)
        Me.rdoVCoachOff.Name = "rdoVCoachOff"
        Me.rdoVCoachOff.Size = New System.Drawing.Size(213, 23)
        Me.rdoVCoachOff.TabIndex = 0
        Me.rdoVCoachOff.Text = "Offense Only"
        '
        'rdoVCoachDef
        '
        Me.rdoVCoachDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoVCoachDef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVCoachDef.Location = New System.Drawing.Point(3, 32)
        Me.rdoVCoachDef.Name = "rdoVCoachDef"
        Me.rdoVCoachDef.Size = New System.Drawing.Size(213, 23)
        Me.rdoVCoachDef.TabIndex = 1
        Me.rdoVCoachDef.Text = "Defense Only"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TableLayoutPanel32)
        Me.GroupBox18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(3, 119)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(225, 110)
        Me.GroupBox18.TabIndex = 25
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Home Coach Runs:"
        '
        'TableLayoutPanel32
        '
        Me.TableLayoutPanel32.ColumnCount = 1
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel32.Controls.Add(Me.rdoHCoachBoth, 0, 2)
        Me.TableLayoutPanel32.Controls.Add(Me.rdoHCoachOff, 0, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.rdoHCoachDef, 0, 1)
        Me.TableLayoutPanel32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel32.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel32.Name = "TableLayoutPanel32"
        Me.TableLayoutPanel32.RowCount = 3
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel32.Size = New System.Drawing.Size(219, 88)
        Me.TableLayoutPanel32.TabIndex = 4
        '
        'rdoHCoachBoth
        '
        Me.rdoHCoachBoth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachBoth.Checked = True
        Me.rdoHCoachBoth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachBoth.Location = New System.Drawing.Point(3, 61)
        Me.rdoHCoachBoth.Name = "rdoHCoachBoth"
        Me.rdoHCoachBoth.Size = New System.Drawing.Size(213, 24)
        Me.rdoHCoachBoth.TabIndex = 2
        Me.rdoHCoachBoth.TabStop = True
        Me.rdoHCoachBoth.Text = "Offense and Defense"
        '
        'rdoHCoachOff
        '
        Me.rdoHCoachOff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachOff.Location = New System.Drawing.Point(3, 3)
        Me.rdoHCoachOff.Name = "rdoHCoachOff"
        Me.rdoHCoachOff.Size = New System.Drawing.Size(213, 23)
        Me.rdoHCoachOff.TabIndex = 0
        Me.rdoHCoachOff.Text = "Offense Only"
        '
        'rdoHCoachDef
        '
        Me.rdoHCoachDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoHCoachDef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHCoachDef.Location = New System.Drawing.Point(3, 32)
        Me.rdoHCoachDef.Name = "rdoHCoachDef"
        Me.rdoHCoachDef.Size = New System.Drawing.Size(213, 23)
        Me.rdoHCoachDef.TabIndex = 1
        Me.rdoHCoachDef.Text = "Defense Only"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.TableLayoutPanel12)
        Me.GroupBox16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(3, 235)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(225, 112)
        Me.GroupBox16.TabIndex = 22
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = """Defer"" Option on Coin Flip:"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.rdoDeferNot, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.rdoDeferAllow, 0, 2)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 3
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(219, 90)
        Me.TableLayoutPanel12.TabIndex = 4
        '
        'rdoDeferNot
        '
        Me.rdoDeferNot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoDeferNot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoDeferNot.Location = New System.Drawing.Point(3, 33)
        Me.rdoDeferNot.Name = "rdoDeferNot"
        Me.rdoDeferNot.Size = New System.Drawing.Size(213, 24)
        Me.rdoDeferNot.TabIndex = 0
        Me.rdoDeferNot.Text = "Not Allowed"
        '
        'rdoDeferAllow
        '
        Me.rdoDeferAllow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rdoDeferAllow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoDeferAllow.Location = New System.Drawing.Point(3, 63)
        Me.rdoDeferAllow.Name = "rdoDeferAllow"
        Me.rdoDeferAllow.Size = New System.Drawing.Size(213, 24)
        Me.rdoDeferAllow.TabIndex = 1
        Me.rdoDeferAllow.Text = "Allowed"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.TableLayoutPanel41)
        Me.GroupBox22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(714, 359)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(231, 172)
        Me.GroupBox22.TabIndex = 28
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Place Ball after TB:"
        '
        'TableLayoutPanel41
        '
        Me.TableLayoutPanel41.ColumnCount = 2
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.68657!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.31343!))
        Me.TableLayoutPanel41.Controls.Add(Me.numTBOther, 1, 2)
        Me.TableLayoutPanel41.Controls.Add(Me.numTBPunt, 1, 1)
        Me.TableLayoutPanel41.Controls.Add(Me.Label44, 0, 0)
        Me.TableLayoutPanel41.Controls.Add(Me.Label46, 0, 2)
        Me.TableLayoutPanel41.Controls.Add(Me.Label45, 0, 1)
        Me.TableLayoutPanel41.Controls.Add(Me.numTBKickoff, 1, 0)
        Me.TableLayoutPanel41.Location = New System.Drawing.Point(10, 29)
        Me.TableLayoutPanel41.Name = "TableLayoutPanel41"
        Me.TableLayoutPanel41.RowCount = 3
        Me.TableLayoutPanel41.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel41.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel41.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel41.Size = New System.Drawing.Size(201, 109)
        Me.TableLayoutPanel41.TabIndex = 0
        '
        'numTBOther
        '
        Me.numTBOther.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.numTBOther.Location = New System.Drawing.Point(129, 75)
        Me.numTBOther.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numTBOther.Name = "numTBOther"
        Me.numTBOther.Size = New System.Drawing.Size(69, 21)
        Me.numTBOther.TabIndex = 5
        Me.numTBOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTBOther.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'numTBPunt
        '
        Me.numTBPunt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.numTBPunt.Location = New System.Drawing.Point(129, 39)
    End Sub
End Class
