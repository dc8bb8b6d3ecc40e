<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cradentials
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cradentials))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.usrTextBox = New System.Windows.Forms.TextBox()
        Me.psswrdTextBox = New System.Windows.Forms.TextBox()
        Me.srvrhstTextBox = New System.Windows.Forms.TextBox()
        Me.sndrTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.savButton = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.wnvrsn = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(83, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(83, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Server Host:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(284, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Password:"
        '
        'usrTextBox
        '
        Me.usrTextBox.Location = New System.Drawing.Point(82, 56)
        Me.usrTextBox.Name = "usrTextBox"
        Me.usrTextBox.Size = New System.Drawing.Size(166, 20)
        Me.usrTextBox.TabIndex = 3
        '
        'psswrdTextBox
        '
        Me.psswrdTextBox.Location = New System.Drawing.Point(284, 56)
        Me.psswrdTextBox.Name = "psswrdTextBox"
        Me.psswrdTextBox.Size = New System.Drawing.Size(166, 20)
        Me.psswrdTextBox.TabIndex = 4
        '
        'srvrhstTextBox
        '
        Me.srvrhstTextBox.Location = New System.Drawing.Point(82, 118)
        Me.srvrhstTextBox.Name = "srvrhstTextBox"
        Me.srvrhstTextBox.Size = New System.Drawing.Size(166, 20)
        Me.srvrhstTextBox.TabIndex = 5
        '
        'sndrTextBox
        '
        Me.sndrTextBox.Location = New System.Drawing.Point(284, 118)
        Me.sndrTextBox.Name = "sndrTextBox"
        Me.sndrTextBox.Size = New System.Drawing.Size(166, 20)
        Me.sndrTextBox.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(284, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Sender Email Address:"
        '
        'savButton
        '
        Me.savButton.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.savButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.savButton.ForeColor = System.Drawing.Color.SaddleBrown
        Me.savButton.Location = New System.Drawing.Point(382, 176)
        Me.savButton.Name = "savButton"
        Me.savButton.Size = New System.Drawing.Size(68, 22)
        Me.savButton.TabIndex = 10
        Me.savButton.Text = "Save"
        Me.savButton.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Button2.Location = New System.Drawing.Point(80, 176)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 22)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(284, 82)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(112, 17)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "Save password"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'wnvrsn
        '
        Me.wnvrsn.Location = New System.Drawing.Point(287, 220)
        Me.wnvrsn.Name = "wnvrsn"
        Me.wnvrsn.Size = New System.Drawing.Size(38, 20)
        Me.wnvrsn.TabIndex = 358
        Me.wnvrsn.Visible = False
        '
        'Cradentials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(568, 309)
        Me.Controls.Add(Me.wnvrsn)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.savButton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.sndrTextBox)
        Me.Controls.Add(Me.srvrhstTextBox)
        Me.Controls.Add(Me.psswrdTextBox)
        Me.Controls.Add(Me.usrTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Cradentials"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email  Settings"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents usrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents psswrdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents srvrhstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents sndrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents savButton As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents wnvrsn As System.Windows.Forms.TextBox
End Class
