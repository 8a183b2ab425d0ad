<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registration
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Registration
        '
        Me.ClientSize = New System.Drawing.Size(484, 261)
        Me.Name = "Registration"
        Me.Text = "Registration"
        Me.ResumeLayout(False)

    End Sub
End Class
