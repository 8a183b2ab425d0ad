<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLic
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLic))
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.txtReqCodeGen = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdPaste = New System.Windows.Forms.Button()
        Me.cmdRegister = New System.Windows.Forms.Button()
        Me.txtLibKeyIn = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnCntTrial = New System.Windows.Forms.Button()
        Me.btnSaveLic = New System.Windows.Forms.Button()
        Me.btnOpenLic = New System.Windows.Forms.Button()
        Me.fbd1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Image = CType(resources.GetObject("cmdCopy.Image"), System.Drawing.Image)
        Me.cmdCopy.Location = New System.Drawing.Point(552, 81)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(23, 23)
        Me.cmdCopy.TabIndex = 49
        Me.cmdCopy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'txtReqCodeGen
        '
        Me.txtReqCodeGen.AcceptsReturn = True
        Me.txtReqCodeGen.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtReqCodeGen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReqCodeGen.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqCodeGen.ForeColor = System.Drawing.Color.Green
        Me.txtReqCodeGen.Location = New System.Drawing.Point(112, 61)
        Me.txtReqCodeGen.MaxLength = 0
        Me.txtReqCodeGen.Multiline = True
        Me.txtReqCodeGen.Name = "txtReqCodeGen"
        Me.txtReqCodeGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReqCodeGen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReqCodeGen.Size = New System.Drawing.Size(433, 107)
        Me.txtReqCodeGen.TabIndex = 47
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(89, 32)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Installation Code:"
        '
        'cmdPaste
        '
        Me.cmdPaste.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPaste.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPaste.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPaste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPaste.Image = CType(resources.GetObject("cmdPaste.Image"), System.Drawing.Image)
        Me.cmdPaste.Location = New System.Drawing.Point(552, 194)
        Me.cmdPaste.Name = "cmdPaste"
        Me.cmdPaste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPaste.Size = New System.Drawing.Size(23, 23)
        Me.cmdPaste.TabIndex = 53
        Me.cmdPaste.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPaste.UseVisualStyleBackColor = False
        '
        'cmdRegister
        '
        Me.cmdRegister.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRegister.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRegister.Enabled = False
        Me.cmdRegister.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegister.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRegister.Location = New System.Drawing.Point(552, 252)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRegister.Size = New System.Drawing.Size(73, 21)
        Me.cmdRegister.TabIndex = 51
        Me.cmdRegister.Text = "Register"
        Me.cmdRegister.UseVisualStyleBackColor = False
        '
        'txtLibKeyIn
        '
        Me.txtLibKeyIn.AcceptsReturn = True
        Me.txtLibKeyIn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtLibKeyIn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLibKeyIn.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibKeyIn.ForeColor = System.Drawing.Color.Green
        Me.txtLibKeyIn.Location = New System.Drawing.Point(112, 174)
        Me.txtLibKeyIn.MaxLength = 0
        Me.txtLibKeyIn.Multiline = True
        Me.txtLibKeyIn.Name = "txtLibKeyIn"
        Me.txtLibKeyIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLibKeyIn.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLibKeyIn.Size = New System.Drawing.Size(433, 240)
        Me.txtLibKeyIn.TabIndex = 50
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 50)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Licence Key:"
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Red
        Me.lblInfo.Location = New System.Drawing.Point(12, 458)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(508, 51)
        Me.lblInfo.TabIndex = 54
        Me.lblInfo.Text = "Information"
        '
        'btnCntTrial
        '
        Me.btnCntTrial.BackColor = System.Drawing.SystemColors.Control
        Me.btnCntTrial.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCntTrial.Enabled = False
        Me.btnCntTrial.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCntTrial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCntTrial.Location = New System.Drawing.Point(358, 420)
        Me.btnCntTrial.Name = "btnCntTrial"
        Me.btnCntTrial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCntTrial.Size = New System.Drawing.Size(187, 21)
        Me.btnCntTrial.TabIndex = 55
        Me.btnCntTrial.Text = "Continue using trial package"
        Me.btnCntTrial.UseVisualStyleBackColor = False
        '
        'btnSaveLic
        '
        Me.btnSaveLic.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveLic.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSaveLic.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveLic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveLic.Image = CType(resources.GetObject("btnSaveLic.Image"), System.Drawing.Image)
        Me.btnSaveLic.Location = New System.Drawing.Point(552, 110)
        Me.btnSaveLic.Name = "btnSaveLic"
        Me.btnSaveLic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveLic.Size = New System.Drawing.Size(23, 23)
        Me.btnSaveLic.TabIndex = 56
        Me.btnSaveLic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveLic.UseVisualStyleBackColor = False
        '
        'btnOpenLic
        '
        Me.btnOpenLic.BackColor = System.Drawing.SystemColors.Control
        Me.btnOpenLic.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOpenLic.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenLic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOpenLic.Image = CType(resources.GetObject("btnOpenLic.Image"), System.Drawing.Image)
        Me.btnOpenLic.Location = New System.Drawing.Point(552, 223)
        Me.btnOpenLic.Name = "btnOpenLic"
        Me.btnOpenLic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOpenLic.Size = New System.Drawing.Size(23, 23)
        Me.btnOpenLic.TabIndex = 57
        Me.btnOpenLic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOpenLic.UseVisualStyleBackColor = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtUserName.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!)
        Me.txtUserName.ForeColor = System.Drawing.Color.Green
        Me.txtUserName.Location = New System.Drawing.Point(112, 6)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(433, 20)
        Me.txtUserName.TabIndex = 58
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserName.Font = New System.Drawing.Font("Arial Unicode MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUserName.Location = New System.Drawing.Point(12, 9)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserName.Size = New System.Drawing.Size(101, 32)
        Me.lblUserName.TabIndex = 59
        Me.lblUserName.Text = "User name:"
        '
        'frmLic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 518)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.btnOpenLic)
        Me.Controls.Add(Me.btnSaveLic)
        Me.Controls.Add(Me.btnCntTrial)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.cmdPaste)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.txtLibKeyIn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.txtReqCodeGen)
        Me.Controls.Add(Me.Label11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLic"
        Me.Text = "TransCrypt Activation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdCopy As System.Windows.Forms.Button
    Public WithEvents txtReqCodeGen As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents cmdPaste As System.Windows.Forms.Button
    Public WithEvents cmdRegister As System.Windows.Forms.Button
    Public WithEvents txtLibKeyIn As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Public WithEvents btnCntTrial As System.Windows.Forms.Button
    Public WithEvents btnSaveLic As System.Windows.Forms.Button
    Public WithEvents btnOpenLic As System.Windows.Forms.Button
    Friend WithEvents fbd1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Public WithEvents lblUserName As System.Windows.Forms.Label
End Class
