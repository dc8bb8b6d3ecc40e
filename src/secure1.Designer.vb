<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class secure1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.keyLabel = New System.Windows.Forms.Label()
        Me.keyTextBox = New System.Windows.Forms.TextBox()
        Me.unlockButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'keyLabel
        '
        Me.keyLabel.AutoSize = True
        Me.keyLabel.Location = New System.Drawing.Point(12, 15)
        Me.keyLabel.Name = "keyLabel"
        Me.keyLabel.Text = "Program key:"
        '
        'keyTextBox
        '
        Me.keyTextBox.Location = New System.Drawing.Point(90, 12)
        Me.keyTextBox.Name = "keyTextBox"
        Me.keyTextBox.Size = New System.Drawing.Size(200, 20)
        Me.keyTextBox.TabIndex = 0
        '
        'unlockButton
        '
        Me.unlockButton.Location = New System.Drawing.Point(215, 42)
        Me.unlockButton.Name = "unlockButton"
        Me.unlockButton.Size = New System.Drawing.Size(75, 23)
        Me.unlockButton.TabIndex = 1
        Me.unlockButton.Text = "Unlock"
        '
        'secure1
        '
        Me.AcceptButton = Me.unlockButton
        Me.ClientSize = New System.Drawing.Size(304, 77)
        Me.Controls.Add(Me.keyLabel)
        Me.Controls.Add(Me.keyTextBox)
        Me.Controls.Add(Me.unlockButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "secure1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unlock"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents keyLabel As System.Windows.Forms.Label
    Friend WithEvents keyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents unlockButton As System.Windows.Forms.Button

End Class
