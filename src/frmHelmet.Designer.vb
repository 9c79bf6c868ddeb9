<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelmet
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

    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lstHelmets As System.Windows.Forms.ListBox
    Friend WithEvents picHelmet As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTeam = New System.Windows.Forms.Label
        Me.lstHelmets = New System.Windows.Forms.ListBox
        Me.picHelmet = New System.Windows.Forms.PictureBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.picHelmet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTeam
        '
        Me.lblTeam.Location = New System.Drawing.Point(8, 8)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(300, 20)
        '
        'lstHelmets
        '
        Me.lstHelmets.Location = New System.Drawing.Point(8, 32)
        Me.lstHelmets.Name = "lstHelmets"
        Me.lstHelmets.Size = New System.Drawing.Size(160, 160)
        Me.lstHelmets.TabIndex = 0
        '
        'picHelmet
        '
        Me.picHelmet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picHelmet.Location = New System.Drawing.Point(180, 32)
        Me.picHelmet.Name = "picHelmet"
        Me.picHelmet.Size = New System.Drawing.Size(128, 128)
        Me.picHelmet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(152, 200)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(233, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'frmHelmet
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(316, 232)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.lstHelmets)
        Me.Controls.Add(Me.picHelmet)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmHelmet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Helmet"
        CType(Me.picHelmet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
