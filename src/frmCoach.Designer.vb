<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoach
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
    Friend WithEvents lstCoaches As System.Windows.Forms.ListBox
    Friend WithEvents btnHire As System.Windows.Forms.Button
    Friend WithEvents btnFire As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTeam = New System.Windows.Forms.Label
        Me.lstCoaches = New System.Windows.Forms.ListBox
        Me.btnHire = New System.Windows.Forms.Button
        Me.btnFire = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblTeam
        '
        Me.lblTeam.Location = New System.Drawing.Point(8, 8)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(300, 20)
        '
        'lstCoaches
        '
        Me.lstCoaches.Location = New System.Drawing.Point(8, 32)
        Me.lstCoaches.Name = "lstCoaches"
        Me.lstCoaches.Size = New System.Drawing.Size(160, 160)
        Me.lstCoaches.TabIndex = 0
        '
        'btnHire
        '
        Me.btnHire.Location = New System.Drawing.Point(180, 32)
        Me.btnHire.Name = "btnHire"
        Me.btnHire.TabIndex = 1
        Me.btnHire.Text = "&Hire"
        '
        'btnFire
        '
        Me.btnFire.Location = New System.Drawing.Point(180, 64)
        Me.btnFire.Name = "btnFire"
        Me.btnFire.TabIndex = 3
        Me.btnFire.Text = "&Fire"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(233, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'frmCoach
        '
        Me.AcceptButton = Me.btnHire
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(316, 232)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.lstCoaches)
        Me.Controls.Add(Me.btnHire)
        Me.Controls.Add(Me.btnFire)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmCoach"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Coach"
        Me.ResumeLayout(False)

    End Sub
End Class
