<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conditions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtConditions = New System.Windows.Forms.TextBox()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.btnDecline = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtConditions
        '
        Me.txtConditions.Location = New System.Drawing.Point(12, 12)
        Me.txtConditions.Multiline = True
        Me.txtConditions.Name = "txtConditions"
        Me.txtConditions.ReadOnly = True
        Me.txtConditions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConditions.Size = New System.Drawing.Size(460, 200)
        Me.txtConditions.TabIndex = 0
        Me.txtConditions.Text = "Conditions of use" & vbCrLf & vbCrLf & _
            "This program is licensed, not sold. You may use the trial for the days it grants; after that a licence key is needed." & vbCrLf & _
            "You may not copy, change or pass on the program or its licence key." & vbCrLf & _
            "The program is provided as it is, without warranty of any kind." & vbCrLf & _
            "The program stores no personal data beyond the user name you enter for your licence."
        '
        'btnAccept
        '
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAccept.Location = New System.Drawing.Point(316, 222)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(75, 23)
        Me.btnAccept.TabIndex = 1
        Me.btnAccept.Text = "Accept"
        '
        'btnDecline
        '
        Me.btnDecline.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDecline.Location = New System.Drawing.Point(397, 222)
        Me.btnDecline.Name = "btnDecline"
        Me.btnDecline.Size = New System.Drawing.Size(75, 23)
        Me.btnDecline.TabIndex = 2
        Me.btnDecline.Text = "Decline"
        '
        'Conditions
        '
        Me.AcceptButton = Me.btnAccept
        Me.CancelButton = Me.btnDecline
        Me.ClientSize = New System.Drawing.Size(484, 257)
        Me.Controls.Add(Me.txtConditions)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnDecline)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Conditions"
        Me.Text = "Policy and agreement"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtConditions As System.Windows.Forms.TextBox
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnDecline As System.Windows.Forms.Button
End Class
