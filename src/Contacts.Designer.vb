<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Contacts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Contacts))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.edtMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.nwcontctMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.adcontactButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FirstnameTextBox = New System.Windows.Forms.TextBox()
        Me.statTextBox = New System.Windows.Forms.TextBox()
        Me.streetTextBox = New System.Windows.Forms.TextBox()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LastnameTextBox = New System.Windows.Forms.TextBox()
        Me.CountryTextBox = New System.Windows.Forms.TextBox()
        Me.emailTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PhonenumTextBox = New System.Windows.Forms.TextBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.fullnameTextBox = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackcolorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportPhotosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PctureTextBox = New System.Windows.Forms.TextBox()
        Me.brwseButton = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.dlgfileBox = New System.Windows.Forms.TextBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.colorTextBoxB = New System.Windows.Forms.TextBox()
        Me.colorTextBoxG = New System.Windows.Forms.TextBox()
        Me.colorTextBoxR = New System.Windows.Forms.TextBox()
        Me.mddlenameTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.nwcntctButton = New System.Windows.Forms.Button()
        Me.wnvrsn = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.Silver
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.ListBox1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Location = New System.Drawing.Point(456, 85)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(268, 429)
        Me.ListBox1.Sorted = False
        Me.ListBox1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.edtMenuItem, Me.nwcontctMenuItem, Me.RemoveToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(163, 70)
        '
        'edtMenuItem
        '
        Me.edtMenuItem.Name = "edtMenuItem"
        Me.edtMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.edtMenuItem.Text = "Edit Contact"
        '
        'nwcontctMenuItem
        '
        Me.nwcontctMenuItem.Name = "nwcontctMenuItem"
        Me.nwcontctMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.nwcontctMenuItem.Text = "New Contact"
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove Contact"
        '
        'adcontactButton
        '
        Me.adcontactButton.ForeColor = System.Drawing.Color.SteelBlue
        Me.adcontactButton.Location = New System.Drawing.Point(174, 493)
        Me.adcontactButton.Name = "adcontactButton"
        Me.adcontactButton.Size = New System.Drawing.Size(99, 20)
        Me.adcontactButton.TabIndex = 12
        Me.adcontactButton.Text = "Add Contact"
        Me.adcontactButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(171, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Company"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(171, 376)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Phone Number:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(171, 337)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Country:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(171, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Last Name:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(171, 298)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "State - Region"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(171, 259)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "City:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(171, 220)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Streeet Address:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(171, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "First Name:"
        '
        'FirstnameTextBox
        '
        Me.FirstnameTextBox.Location = New System.Drawing.Point(172, 122)
        Me.FirstnameTextBox.Name = "FirstnameTextBox"
        Me.FirstnameTextBox.Size = New System.Drawing.Size(154, 20)
        Me.FirstnameTextBox.TabIndex = 2
        '
        'statTextBox
        '
        Me.statTextBox.Location = New System.Drawing.Point(172, 314)
        Me.statTextBox.Name = "statTextBox"
        Me.statTextBox.Size = New System.Drawing.Size(171, 20)
        Me.statTextBox.TabIndex = 7
        '
        'streetTextBox
        '
        Me.streetTextBox.Location = New System.Drawing.Point(172, 236)
        Me.streetTextBox.Name = "streetTextBox"
        Me.streetTextBox.Size = New System.Drawing.Size(254, 20)
        Me.streetTextBox.TabIndex = 5
        '
        'CityTextBox
        '
        Me.CityTextBox.Location = New System.Drawing.Point(172, 275)
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.Size = New System.Drawing.Size(171, 20)
        Me.CityTextBox.TabIndex = 6
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(172, 85)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(171, 20)
        Me.TextBox1.TabIndex = 1
        '
        'LastnameTextBox
        '
        Me.LastnameTextBox.Location = New System.Drawing.Point(172, 197)
        Me.LastnameTextBox.Name = "LastnameTextBox"
        Me.LastnameTextBox.Size = New System.Drawing.Size(163, 20)
        Me.LastnameTextBox.TabIndex = 4
        '
        'CountryTextBox
        '
        Me.CountryTextBox.Location = New System.Drawing.Point(172, 353)
        Me.CountryTextBox.Name = "CountryTextBox"
        Me.CountryTextBox.Size = New System.Drawing.Size(171, 20)
        Me.CountryTextBox.TabIndex = 8
        '
        'emailTextBox
        '
        Me.emailTextBox.Location = New System.Drawing.Point(172, 431)
        Me.emailTextBox.Name = "emailTextBox"
        Me.emailTextBox.Size = New System.Drawing.Size(252, 20)
        Me.emailTextBox.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(171, 415)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Email:"
        '
        'PhonenumTextBox
        '
        Me.PhonenumTextBox.Location = New System.Drawing.Point(174, 392)
        Me.PhonenumTextBox.Name = "PhonenumTextBox"
        Me.PhonenumTextBox.Size = New System.Drawing.Size(171, 20)
        Me.PhonenumTextBox.TabIndex = 9
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.DarkSalmon
        Me.ListBox2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.ListBox2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 17
        Me.ListBox2.Location = New System.Drawing.Point(742, 85)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(283, 429)
        Me.ListBox2.Sorted = False
        Me.ListBox2.TabIndex = 20
        Me.ListBox2.Visible = False
        '
        'fullnameTextBox
        '
        Me.fullnameTextBox.Location = New System.Drawing.Point(306, 25)
        Me.fullnameTextBox.Name = "fullnameTextBox"
        Me.fullnameTextBox.Size = New System.Drawing.Size(158, 20)
        Me.fullnameTextBox.TabIndex = 21
        Me.fullnameTextBox.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1109, 24)
        Me.MenuStrip1.TabIndex = 22
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackcolorToolStripMenuItem, Me.ImportPhotosMenuItem, Me.CloseToolStripMenuItem})
        Me.StartToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.StartToolStripMenuItem.Text = "Start"
        '
        'BackcolorToolStripMenuItem
        '
        Me.BackcolorToolStripMenuItem.Name = "BackcolorToolStripMenuItem"
        Me.BackcolorToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.BackcolorToolStripMenuItem.Text = "Backcolor"
        '
        'ImportPhotosMenuItem
        '
        Me.ImportPhotosMenuItem.Name = "ImportPhotosMenuItem"
        Me.ImportPhotosMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ImportPhotosMenuItem.Text = "Import Photos"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(730, 85)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(171, 454)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Photo Description:"
        '
        'PctureTextBox
        '
        Me.PctureTextBox.Location = New System.Drawing.Point(172, 470)
        Me.PctureTextBox.Name = "PctureTextBox"
        Me.PctureTextBox.Size = New System.Drawing.Size(254, 20)
        Me.PctureTextBox.TabIndex = 11
        '
        'brwseButton
        '
        Me.brwseButton.ForeColor = System.Drawing.Color.SteelBlue
        Me.brwseButton.Location = New System.Drawing.Point(456, 514)
        Me.brwseButton.Name = "brwseButton"
        Me.brwseButton.Size = New System.Drawing.Size(87, 20)
        Me.brwseButton.TabIndex = 13
        Me.brwseButton.Text = "Photo"
        Me.brwseButton.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(730, 85)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 27
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'dlgfileBox
        '
        Me.dlgfileBox.Location = New System.Drawing.Point(480, 27)
        Me.dlgfileBox.Name = "dlgfileBox"
        Me.dlgfileBox.Size = New System.Drawing.Size(352, 20)
        Me.dlgfileBox.TabIndex = 30
        Me.dlgfileBox.Visible = False
        '
        'ColorDialog1
        '
        Me.ColorDialog1.SolidColorOnly = True
        '
        'colorTextBoxB
        '
        Me.colorTextBoxB.Location = New System.Drawing.Point(60, 275)
        Me.colorTextBoxB.Name = "colorTextBoxB"
        Me.colorTextBoxB.Size = New System.Drawing.Size(51, 20)
        Me.colorTextBoxB.TabIndex = 95
        Me.colorTextBoxB.Visible = False
        '
        'colorTextBoxG
        '
        Me.colorTextBoxG.Location = New System.Drawing.Point(60, 314)
        Me.colorTextBoxG.Name = "colorTextBoxG"
        Me.colorTextBoxG.Size = New System.Drawing.Size(51, 20)
        Me.colorTextBoxG.TabIndex = 94
        Me.colorTextBoxG.Visible = False
        '
        'colorTextBoxR
        '
        Me.colorTextBoxR.Location = New System.Drawing.Point(60, 353)
        Me.colorTextBoxR.Name = "colorTextBoxR"
        Me.colorTextBoxR.Size = New System.Drawing.Size(51, 20)
        Me.colorTextBoxR.TabIndex = 93
        Me.colorTextBoxR.Visible = False
        '
        'mddlenameTextBox
        '
        Me.mddlenameTextBox.Location = New System.Drawing.Point(172, 160)
        Me.mddlenameTextBox.Name = "mddlenameTextBox"
        Me.mddlenameTextBox.Size = New System.Drawing.Size(154, 20)
        Me.mddlenameTextBox.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(172, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 97
        Me.Label11.Text = "Middle Name:"
        '
        'nwcntctButton
        '
        Me.nwcntctButton.ForeColor = System.Drawing.Color.SteelBlue
        Me.nwcntctButton.Location = New System.Drawing.Point(327, 493)
        Me.nwcntctButton.Name = "nwcntctButton"
        Me.nwcntctButton.Size = New System.Drawing.Size(99, 20)
        Me.nwcntctButton.TabIndex = 98
        Me.nwcntctButton.Text = "New Contact"
        Me.nwcntctButton.UseVisualStyleBackColor = True
        '
        'wnvrsn
        '
        Me.wnvrsn.Location = New System.Drawing.Point(60, 85)
        Me.wnvrsn.Name = "wnvrsn"
        Me.wnvrsn.Size = New System.Drawing.Size(38, 20)
        Me.wnvrsn.TabIndex = 358
        Me.wnvrsn.Visible = False
        '
        'Contacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(1109, 589)
        Me.Controls.Add(Me.wnvrsn)
        Me.Controls.Add(Me.nwcntctButton)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.mddlenameTextBox)
        Me.Controls.Add(Me.colorTextBoxB)
        Me.Controls.Add(Me.colorTextBoxG)
        Me.Controls.Add(Me.colorTextBoxR)
        Me.Controls.Add(Me.dlgfileBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.brwseButton)
        Me.Controls.Add(Me.PctureTextBox)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.fullnameTextBox)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PhonenumTextBox)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.emailTextBox)
        Me.Controls.Add(Me.CountryTextBox)
        Me.Controls.Add(Me.LastnameTextBox)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.CityTextBox)
        Me.Controls.Add(Me.streetTextBox)
        Me.Controls.Add(Me.statTextBox)
        Me.Controls.Add(Me.FirstnameTextBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.adcontactButton)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.ForeColor = System.Drawing.Color.Lavender
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Contacts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contacts"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents adcontactButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FirstnameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents statTextBox As System.Windows.Forms.TextBox
    Friend WithEvents streetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LastnameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CountryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents emailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PhonenumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents fullnameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents edtMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PctureTextBox As System.Windows.Forms.TextBox
    Friend WithEvents brwseButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents dlgfileBox As System.Windows.Forms.TextBox
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackcolorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents colorTextBoxB As System.Windows.Forms.TextBox
    Friend WithEvents colorTextBoxG As System.Windows.Forms.TextBox
    Friend WithEvents colorTextBoxR As System.Windows.Forms.TextBox
    Friend WithEvents mddlenameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ImportPhotosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents nwcontctMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nwcntctButton As System.Windows.Forms.Button
    Friend WithEvents wnvrsn As System.Windows.Forms.TextBox
End Class
