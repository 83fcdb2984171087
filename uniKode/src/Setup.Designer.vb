Partial Public Class Setup
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents uiGrpMethod As System.Windows.Forms.GroupBox
    Friend WithEvents uiRadSendIt As System.Windows.Forms.RadioButton
    Friend WithEvents uiRadCopyPaste As System.Windows.Forms.RadioButton
    Friend WithEvents uiGrpInput As System.Windows.Forms.GroupBox
    Friend WithEvents uiRadClick As System.Windows.Forms.RadioButton
    Friend WithEvents uiRadRollOver As System.Windows.Forms.RadioButton
    Friend WithEvents uiBtnOK As System.Windows.Forms.Button
    Friend WithEvents uiBtnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.uiGrpMethod = New System.Windows.Forms.GroupBox
        Me.uiRadSendIt = New System.Windows.Forms.RadioButton
        Me.uiRadCopyPaste = New System.Windows.Forms.RadioButton
        Me.uiGrpInput = New System.Windows.Forms.GroupBox
        Me.uiRadClick = New System.Windows.Forms.RadioButton
        Me.uiRadRollOver = New System.Windows.Forms.RadioButton
        Me.uiBtnOK = New System.Windows.Forms.Button
        Me.uiBtnCancel = New System.Windows.Forms.Button
        Me.uiGrpMethod.SuspendLayout()
        Me.uiGrpInput.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiGrpMethod
        '
        Me.uiGrpMethod.Controls.Add(Me.uiRadSendIt)
        Me.uiGrpMethod.Controls.Add(Me.uiRadCopyPaste)
        Me.uiGrpMethod.Location = New System.Drawing.Point(8, 8)
        Me.uiGrpMethod.Name = "uiGrpMethod"
        Me.uiGrpMethod.Size = New System.Drawing.Size(264, 72)
        Me.uiGrpMethod.TabIndex = 0
        Me.uiGrpMethod.TabStop = False
        Me.uiGrpMethod.Text = "Method"
        '
        'uiRadSendIt
        '
        Me.uiRadSendIt.Location = New System.Drawing.Point(12, 20)
        Me.uiRadSendIt.Name = "uiRadSendIt"
        Me.uiRadSendIt.Size = New System.Drawing.Size(240, 20)
        Me.uiRadSendIt.TabIndex = 0
        Me.uiRadSendIt.Text = "Send as keystrokes"
        '
        'uiRadCopyPaste
        '
        Me.uiRadCopyPaste.Location = New System.Drawing.Point(12, 44)
        Me.uiRadCopyPaste.Name = "uiRadCopyPaste"
        Me.uiRadCopyPaste.Size = New System.Drawing.Size(240, 20)
        Me.uiRadCopyPaste.TabIndex = 1
        Me.uiRadCopyPaste.Text = "Paste through the clipboard"
        '
        'uiGrpInput
        '
        Me.uiGrpInput.Controls.Add(Me.uiRadClick)
        Me.uiGrpInput.Controls.Add(Me.uiRadRollOver)
        Me.uiGrpInput.Location = New System.Drawing.Point(8, 88)
        Me.uiGrpInput.Name = "uiGrpInput"
        Me.uiGrpInput.Size = New System.Drawing.Size(264, 72)
        Me.uiGrpInput.TabIndex = 1
        Me.uiGrpInput.TabStop = False
        Me.uiGrpInput.Text = "Input"
        '
        'uiRadClick
        '
        Me.uiRadClick.Location = New System.Drawing.Point(12, 20)
        Me.uiRadClick.Name = "uiRadClick"
        Me.uiRadClick.Size = New System.Drawing.Size(240, 20)
        Me.uiRadClick.TabIndex = 0
        Me.uiRadClick.Text = "On click"
        '
        'uiRadRollOver
        '
        Me.uiRadRollOver.Location = New System.Drawing.Point(12, 44)
        Me.uiRadRollOver.Name = "uiRadRollOver"
        Me.uiRadRollOver.Size = New System.Drawing.Size(240, 20)
        Me.uiRadRollOver.TabIndex = 1
        Me.uiRadRollOver.Text = "On hover"
        '
        'uiBtnOK
        '
        Me.uiBtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uiBtnOK.Location = New System.Drawing.Point(116, 168)
        Me.uiBtnOK.Name = "uiBtnOK"
        Me.uiBtnOK.Size = New System.Drawing.Size(75, 24)
        Me.uiBtnOK.TabIndex = 2
        Me.uiBtnOK.Text = "OK"
        '
        'uiBtnCancel
        '
        Me.uiBtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uiBtnCancel.Location = New System.Drawing.Point(197, 168)
        Me.uiBtnCancel.Name = "uiBtnCancel"
        Me.uiBtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.uiBtnCancel.TabIndex = 3
        Me.uiBtnCancel.Text = "Cancel"
        '
        'Setup
        '
        Me.AcceptButton = Me.uiBtnOK
        Me.CancelButton = Me.uiBtnCancel
        Me.ClientSize = New System.Drawing.Size(280, 200)
        Me.Controls.Add(Me.uiGrpMethod)
        Me.Controls.Add(Me.uiGrpInput)
        Me.Controls.Add(Me.uiBtnOK)
        Me.Controls.Add(Me.uiBtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Setup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setup"
        Me.TopMost = True
        Me.uiGrpMethod.ResumeLayout(False)
        Me.uiGrpInput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
