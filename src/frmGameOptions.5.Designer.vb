Partial Public Class frmGameOptions
    ' Part 5 of the designer code: the Transfer and Field pages, the toolbar and buttons, the
    ' form's own settings, and the closing EndInit and ResumeLayout calls.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        'TableLayoutPanel33
        '
        Me.TableLayoutPanel33.ColumnCount = 1
        Me.TableLayoutPanel33.RowCount = 3
        Me.TableLayoutPanel33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel33.Name = "TableLayoutPanel33"
        Me.TableLayoutPanel33.TabIndex = 75
        Me.TableLayoutPanel33.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
        '
        'TableLayoutPanel36
        '
        Me.TableLayoutPanel36.ColumnCount = 2
        Me.TableLayoutPanel36.RowCount = 1
        Me.TableLayoutPanel36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel36.Name = "TableLayoutPanel36"
        Me.TableLayoutPanel36.TabIndex = 76
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel36.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'TableLayoutPanel37
        '
        Me.TableLayoutPanel37.ColumnCount = 2
        Me.TableLayoutPanel37.RowCount = 1
        Me.TableLayoutPanel37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel37.Name = "TableLayoutPanel37"
        Me.TableLayoutPanel37.TabIndex = 77
        Me.TableLayoutPanel37.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel37.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'TableLayoutPanel35
        '
        Me.TableLayoutPanel35.ColumnCount = 2
        Me.TableLayoutPanel35.RowCount = 1
        Me.TableLayoutPanel35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel35.Name = "TableLayoutPanel35"
        Me.TableLayoutPanel35.TabIndex = 78
        Me.TableLayoutPanel35.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel35.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel35.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'Label41
        '
        Me.Label41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 79
        Me.Label41.Text = "Current team:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentTeam
        '
        Me.lblCurrentTeam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCurrentTeam.Name = "lblCurrentTeam"
        Me.lblCurrentTeam.TabIndex = 80
        Me.lblCurrentTeam.Text = ""
        Me.lblCurrentTeam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TableLayoutPanel36.Controls.Add(Me.Label41, 0, 0)
        Me.TableLayoutPanel36.Controls.Add(Me.lblCurrentTeam, 1, 0)
        '
        'Label34
        '
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 81
        Me.Label34.Text = "Check the teams that get the current team's options:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstTeams
        '
        Me.lstTeams.CheckOnClick = True
        Me.lstTeams.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTeams.Name = "lstTeams"
        Me.lstTeams.TabIndex = 82
        Me.TableLayoutPanel37.Controls.Add(Me.Label34, 0, 0)
        Me.TableLayoutPanel37.Controls.Add(Me.lstTeams, 1, 0)
        '
        'btnTransfer
        '
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(100, 23)
        Me.btnTransfer.TabIndex = 83
        Me.btnTransfer.Text = "&Transfer"
        Me.TableLayoutPanel35.Controls.Add(Me.btnTransfer, 1, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.TableLayoutPanel36, 0, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.TableLayoutPanel37, 0, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.TableLayoutPanel35, 0, 2)
        '
        'TableLayoutPanel38
        '
        Me.TableLayoutPanel38.ColumnCount = 1
        Me.TableLayoutPanel38.RowCount = 2
        Me.TableLayoutPanel38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel38.Name = "TableLayoutPanel38"
        Me.TableLayoutPanel38.TabIndex = 84
        Me.TableLayoutPanel38.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel38.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel38.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        '
        'tbBtnOpenField
        '
        Me.tbBtnOpenField.Name = "tbBtnOpenField"
        Me.tbBtnOpenField.Text = "Open Field Picture"
        '
        'tbLblFieldName
        '
        Me.tbLblFieldName.Name = "tbLblFieldName"
        Me.tbLblFieldName.Text = ""
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.TabIndex = 85
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnOpenField, Me.tbLblFieldName})
        '
        'GroupBox21
        '
        Me.GroupBox21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.TabIndex = 86
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Field"
        '
        'TableLayoutPanel39
        '
        Me.TableLayoutPanel39.ColumnCount = 1
        Me.TableLayoutPanel39.RowCount = 1
        Me.TableLayoutPanel39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel39.Name = "TableLayoutPanel39"
        Me.TableLayoutPanel39.TabIndex = 87
        Me.TableLayoutPanel39.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel39.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GroupBox21.Controls.Add(Me.TableLayoutPanel39)
        '
        'picField
        '
        Me.picField.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picField.Name = "picField"
        Me.picField.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picField.TabIndex = 88
        Me.picField.TabStop = False
        Me.TableLayoutPanel39.Controls.Add(Me.picField, 0, 0)
        '
        'TableLayoutPanel40
        '
        Me.TableLayoutPanel40.ColumnCount = 1
        Me.TableLayoutPanel40.RowCount = 1
        Me.TableLayoutPanel40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel40.Name = "TableLayoutPanel40"
        Me.TableLayoutPanel40.TabIndex = 89
        Me.TableLayoutPanel40.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel40.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'Label42
        '
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 90
        Me.Label42.Text = "The field picture is drawn under the players during the game."
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TableLayoutPanel40.Controls.Add(Me.Label42, 0, 0)
        Me.TableLayoutPanel38.Controls.Add(Me.GroupBox21, 0, 0)
        Me.TableLayoutPanel38.Controls.Add(Me.TableLayoutPanel40, 0, 1)
        '
        'TabPage3
        '
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.TabIndex = 91
        Me.TabPage3.Text = "Time"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel17)
        '
        'TabPage4
        '
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.TabIndex = 92
        Me.TabPage4.Text = "Display"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel26)
        '
        'TabPage5
        '
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.TabIndex = 93
        Me.TabPage5.Text = "Transfer"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabPage5.Controls.Add(Me.TableLayoutPanel33)
        '
        'TabPage6
        '
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.TabIndex = 94
        Me.TabPage6.Text = "Field"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabPage6.Controls.Add(Me.TableLayoutPanel38)
        Me.TabPage6.Controls.Add(Me.ToolStrip2)
        '
        'tbBtnExit
        '
        Me.tbBtnExit.Name = "tbBtnExit"
        Me.tbBtnExit.Text = "E&xit"
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "&Save"
        '
        'tbBtnSelectAll
        '
        Me.tbBtnSelectAll.Name = "tbBtnSelectAll"
        Me.tbBtnSelectAll.Text = "Select &All"
        '
        'tbBtnSelectNone
        '
        Me.tbBtnSelectNone.Name = "tbBtnSelectNone"
        Me.tbBtnSelectNone.Text = "Select &None"
        '
        'cboSwitch
        '
        Me.cboSwitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSwitch.Name = "cboSwitch"
        Me.cboSwitch.Size = New System.Drawing.Size(160, 25)
        '
        'tbTxtTeam
        '
        Me.tbTxtTeam.Name = "tbTxtTeam"
        Me.tbTxtTeam.ReadOnly = True
        Me.tbTxtTeam.Size = New System.Drawing.Size(160, 25)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 22)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 95
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbBtnExit, Me.btnSave, Me.cboSwitch, Me.tbTxtTeam, Me.tbBtnSelectAll, Me.tbBtnSelectNone, Me.ProgressBar1})
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.TabIndex = 96
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(760, 34)
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 26)
        Me.btnOK.TabIndex = 97
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 26)
        Me.btnCancel.TabIndex = 98
        Me.btnCancel.Text = "&Cancel"
        '
        'TextBox3
        '
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 99
        Me.TextBox3.Visible = False
        Me.TableLayoutPanel2.Controls.Add(Me.btnOK, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnCancel, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox3, 0, 0)
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Pictures|*.BMP;*.GIF;*.JPG;*.PNG"
        '
        'frmGameOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmGameOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Game Options"
        CType(Me.trkRunIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkFGIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTimePerPlayAdjuster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTBOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTBPunt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTBKickoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDHolding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDOffsides, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDPassInterference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDFaceMaskMajor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDTooManyMen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDFaceMaskMinor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDPersonalFoul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOHolding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOFalseStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOPassInterference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numODelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOGrounding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOPersonalFoul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTimeQuarter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTimeQuarterOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numQOB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numQOB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numQOB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numQOB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPBPFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPBPDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numInjuryReducer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.grpVisitor.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.grpHome.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel34.ResumeLayout(False)
        Me.TableLayoutPanel34.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TableLayoutPanel31.ResumeLayout(False)
        Me.TableLayoutPanel31.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.TableLayoutPanel32.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.TableLayoutPanel41.ResumeLayout(False)
        Me.TableLayoutPanel41.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TableLayoutPanel36.ResumeLayout(False)
        Me.TableLayoutPanel36.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TableLayoutPanel39.ResumeLayout(False)
        Me.TableLayoutPanel39.PerformLayout()
        Me.TableLayoutPanel40.ResumeLayout(False)
        Me.TableLayoutPanel40.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel26.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.TableLayoutPanel35.ResumeLayout(False)
        Me.TableLayoutPanel35.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel28.PerformLayout()
        Me.TableLayoutPanel29.ResumeLayout(False)
        Me.TableLayoutPanel29.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TableLayoutPanel38.ResumeLayout(False)
        Me.TableLayoutPanel38.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TableLayoutPanel30.ResumeLayout(False)
        Me.TableLayoutPanel30.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel33.ResumeLayout(False)
        Me.TableLayoutPanel33.PerformLayout()
        Me.TableLayoutPanel37.ResumeLayout(False)
        Me.TableLayoutPanel37.PerformLayout()
        Me.TableLayoutPanel42.ResumeLayout(False)
        Me.TableLayoutPanel42.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
