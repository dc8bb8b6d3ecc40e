<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chkmail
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
        Me.TxtHost = New System.Windows.Forms.TextBox()
        Me.TxtPort = New System.Windows.Forms.TextBox()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.TxtUsrNm = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.CmdDownload = New System.Windows.Forms.Button()
        Me.MsgCount = New System.Windows.Forms.TextBox()
        Me.ClozeButton = New System.Windows.Forms.Button()
        Me.ClozdytdytButton = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CloozeButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtHost
        '
        Me.TxtHost.Location = New System.Drawing.Point(55, 23)
        Me.TxtHost.Name = "TxtHost"
        Me.TxtHost.Size = New System.Drawing.Size(327, 20)
        Me.TxtHost.TabIndex = 0
        Me.TxtHost.Text = "inbound.att.net"
        '
        'TxtPort
        '
        Me.TxtPort.Location = New System.Drawing.Point(55, 101)
        Me.TxtPort.Name = "TxtPort"
        Me.TxtPort.Size = New System.Drawing.Size(327, 20)
        Me.TxtPort.TabIndex = 1
        Me.TxtPort.Text = "995"
        '
        'TxtPass
        '
        Me.TxtPass.Location = New System.Drawing.Point(55, 75)
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.Size = New System.Drawing.Size(327, 20)
        Me.TxtPass.TabIndex = 2
        Me.TxtPass.Text = "YOUR_PASSWORD"
        '
        'TxtUsrNm
        '
        Me.TxtUsrNm.Location = New System.Drawing.Point(55, 49)
        Me.TxtUsrNm.Name = "TxtUsrNm"
        Me.TxtUsrNm.Size = New System.Drawing.Size(327, 20)
        Me.TxtUsrNm.TabIndex = 3
        Me.TxtUsrNm.Text = "someone@mail.example "
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(345, 138)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(656, 215)
        Me.TextBox1.TabIndex = 4
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(124, 127)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(215, 212)
        Me.ListBox1.TabIndex = 5
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(124, 359)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(877, 212)
        Me.ListBox2.TabIndex = 6
        '
        'CmdDownload
        '
        Me.CmdDownload.Location = New System.Drawing.Point(513, 57)
        Me.CmdDownload.Name = "CmdDownload"
        Me.CmdDownload.Size = New System.Drawing.Size(93, 28)
        Me.CmdDownload.TabIndex = 7
        Me.CmdDownload.Text = "CmdDownload"
        Me.CmdDownload.UseVisualStyleBackColor = True
        '
        'MsgCount
        '
        Me.MsgCount.Location = New System.Drawing.Point(790, 50)
        Me.MsgCount.Name = "MsgCount"
        Me.MsgCount.Size = New System.Drawing.Size(29, 20)
        Me.MsgCount.TabIndex = 8
        '
        'ClozeButton
        '
        Me.ClozeButton.Location = New System.Drawing.Point(474, 282)
        Me.ClozeButton.Name = "ClozeButton"
        Me.ClozeButton.Size = New System.Drawing.Size(93, 28)
        Me.ClozeButton.TabIndex = 10
        Me.ClozeButton.Text = "Button1"
        Me.ClozeButton.UseVisualStyleBackColor = True
        '
        'ClozdytdytButton
        '
        Me.ClozdytdytButton.Location = New System.Drawing.Point(474, 282)
        Me.ClozdytdytButton.Name = "ClozdytdytButton"
        Me.ClozdytdytButton.Size = New System.Drawing.Size(93, 28)
        Me.ClozdytdytButton.TabIndex = 10
        Me.ClozdytdytButton.Text = "Button1"
        Me.ClozdytdytButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(23, 138)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 43)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CloozeButton
        '
        Me.CloozeButton.Location = New System.Drawing.Point(513, 91)
        Me.CloozeButton.Name = "CloozeButton"
        Me.CloozeButton.Size = New System.Drawing.Size(93, 23)
        Me.CloozeButton.TabIndex = 10
        Me.CloozeButton.Text = "Close"
        Me.CloozeButton.UseVisualStyleBackColor = True
        '
        'chkmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1041, 593)
        Me.Controls.Add(Me.CloozeButton)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MsgCount)
        Me.Controls.Add(Me.CmdDownload)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TxtUsrNm)
        Me.Controls.Add(Me.TxtPass)
        Me.Controls.Add(Me.TxtPort)
        Me.Controls.Add(Me.TxtHost)
        Me.Name = "chkmail"
        Me.Text = "chkmail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtHost As System.Windows.Forms.TextBox
    Friend WithEvents TxtPort As System.Windows.Forms.TextBox
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsrNm As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents CmdDownload As System.Windows.Forms.Button
    Friend WithEvents MsgCount As System.Windows.Forms.TextBox
    Friend WithEvents ClozeButton As System.Windows.Forms.Button
    Friend WithEvents ClozdytdytButton As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CloozeButton As System.Windows.Forms.Button

End Class
