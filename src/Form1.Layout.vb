Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.sendButton = New System.Windows.Forms.Button()
        Me.decryptContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.atchfileToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.copeencryptMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.daleteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.dcryptToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ncrypToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.savzipMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.savzippassMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViwHstryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnzpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnzlodeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.unzpassMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.atchfleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.decrpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EncypMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.savzpMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SavzipasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.svasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sndbythedatMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.shwpasswrdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HdPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpekeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PawsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VueHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HidhistryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleerHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VueMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutEmailEncrypterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.encryptButton = New System.Windows.Forms.Button()
        Me.userTextBox = New System.Windows.Forms.TextBox()
        Me.passwordTextBox = New System.Windows.Forms.TextBox()
        Me.srvrhostTextBox = New System.Windows.Forms.TextBox()
        Me.SubjectTextBox = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.attchToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.RecipientTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.paidbox = New System.Windows.Forms.CheckBox()
        Me.sndrTextBox = New System.Windows.Forms.TextBox()
        Me.encryptdCheckBox = New System.Windows.Forms.CheckBox()
        Me.DeecryptButton = New System.Windows.Forms.Button()
        Me.colorTextBoxR = New System.Windows.Forms.TextBox()
        Me.colorTextBoxG = New System.Windows.Forms.TextBox()
        Me.colorTextBoxB = New System.Windows.Forms.TextBox()
        Me.ipadrssTextBox = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.cntctsListBox = New System.Windows.Forms.ListBox()
        Me.fullnameTextBox = New System.Windows.Forms.TextBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.emalTextBox = New System.Windows.Forms.TextBox()
        Me.savfleTextBox = New System.Windows.Forms.TextBox()
        Me.savdpasswordTextBox = New System.Windows.Forms.TextBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.attachTextBox5 = New System.Windows.Forms.TextBox()
        Me.attachmntsContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.attachTextBox4 = New System.Windows.Forms.TextBox()
        Me.attachTextBox3 = New System.Windows.Forms.TextBox()
        Me.attachTextBox2 = New System.Windows.Forms.TextBox()
        Me.attachTextBox1 = New System.Windows.Forms.TextBox()
        Me.hstryRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.hstryContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClrHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HdHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VwMessgeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtcolrPictureBox = New System.Windows.Forms.PictureBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.fnttPictureBox = New System.Windows.Forms.PictureBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.BoldLabel = New System.Windows.Forms.Label()
        Me.ItlicLabel = New System.Windows.Forms.Label()
        Me.UdrlineLabel = New System.Windows.Forms.Label()
        Me.planeLabel = New System.Windows.Forms.Label()
        Me.psswrdLabel = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BackcolrToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.bldToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.italcToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.planeToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.undrlneToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.fntToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtclrToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.msgssndateTextBox = New System.Windows.Forms.TextBox()
        Me.flderscntListBox = New System.Windows.Forms.ListBox()
        Me.nwmsgeButton = New System.Windows.Forms.Button()
        Me.nwmsgToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.encryptToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.decryptToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SndmailToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.msgcntTextBox = New System.Windows.Forms.TextBox()
        Me.msgstosenddatListBox = New System.Windows.Forms.ListBox()
        Me.msgstosendfldrListBox = New System.Windows.Forms.ListBox()
        Me.msgstosendtimeListBox = New System.Windows.Forms.ListBox()
        Me.sndTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SndTime = New System.Windows.Forms.TextBox()
        Me.attachTextBox5a = New System.Windows.Forms.TextBox()
        Me.attachTextBox4a = New System.Windows.Forms.TextBox()
        Me.attachTextBox3a = New System.Windows.Forms.TextBox()
        Me.attachTextBox2a = New System.Windows.Forms.TextBox()
        Me.attachTextBox1a = New System.Windows.Forms.TextBox()
        Me.RichTextBox1a = New System.Windows.Forms.RichTextBox()
        Me.RecipientTextBoxA = New System.Windows.Forms.TextBox()
        Me.SubjectTextBoxA = New System.Windows.Forms.TextBox()
        Me.attach1Label = New System.Windows.Forms.Label()
        Me.attach5Label = New System.Windows.Forms.Label()
        Me.attach4Label = New System.Windows.Forms.Label()
        Me.attach3Label = New System.Windows.Forms.Label()
        Me.attach2Label = New System.Windows.Forms.Label()
        Me.localregval = New System.Windows.Forms.TextBox()
        Me.wnvrsn = New System.Windows.Forms.TextBox()
        Me.decryptContextMenuStrip.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.attachmntsContextMenuStrip1.SuspendLayout()
        Me.hstryContextMenu.SuspendLayout()
        CType(Me.txtcolrPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fnttPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'sendButton
        Me.sendButton.BackColor = System.Drawing.Color.SteelBlue
        Me.sendButton.ForeColor = System.Drawing.Color.Aqua
        Me.sendButton.Location = New System.Drawing.Point(165, 168)
        Me.sendButton.Name = "sendButton"
        Me.sendButton.Size = New System.Drawing.Size(76, 23)
        Me.sendButton.TabIndex = 1
        Me.sendButton.Text = "Send Mail"
        Me.SndmailToolTip.SetToolTip(Me.sendButton, "Send Mail")
        Me.sendButton.UseVisualStyleBackColor = False
        'decryptContextMenuStrip
        Me.decryptContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.atchfileToolStripMenuItem2, Me.copeencryptMenuItem, Me.daleteMenu, Me.dcryptToolStripMenuItem2, Me.ncrypToolStripMenuItem2, Me.PasteMenuItem3, Me.savzipMenuItem2, Me.savzippassMenuItem3, Me.SaveToFileToolStripMenuItem, Me.ViwHstryToolStripMenuItem})
        Me.decryptContextMenuStrip.Name = "ContextMenuStrip1"
        Me.decryptContextMenuStrip.Size = New System.Drawing.Size(209, 224)
        'atchfileToolStripMenuItem2
        Me.atchfileToolStripMenuItem2.Name = "atchfileToolStripMenuItem2"
        Me.atchfileToolStripMenuItem2.Size = New System.Drawing.Size(208, 22)
        Me.atchfileToolStripMenuItem2.Text = "Attach File.."
        'copeencryptMenuItem
        Me.copeencryptMenuItem.Name = "copeencryptMenuItem"
        Me.copeencryptMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.copeencryptMenuItem.Text = "Copy"
        'daleteMenu
        Me.daleteMenu.Name = "daleteMenu"
        Me.daleteMenu.Size = New System.Drawing.Size(208, 22)
        Me.daleteMenu.Text = "Cut"
        'dcryptToolStripMenuItem2
        Me.dcryptToolStripMenuItem2.Name = "dcryptToolStripMenuItem2"
        Me.dcryptToolStripMenuItem2.Size = New System.Drawing.Size(208, 22)
        Me.dcryptToolStripMenuItem2.Text = "Decrypt"
        'ncrypToolStripMenuItem2
        Me.ncrypToolStripMenuItem2.Name = "ncrypToolStripMenuItem2"
        Me.ncrypToolStripMenuItem2.Size = New System.Drawing.Size(208, 22)
        Me.ncrypToolStripMenuItem2.Text = "Encrypt"
        'PasteMenuItem3
        Me.PasteMenuItem3.Name = "PasteMenuItem3"
        Me.PasteMenuItem3.Size = New System.Drawing.Size(208, 22)
        Me.PasteMenuItem3.Text = "Paste"
        'savzipMenuItem2
        Me.savzipMenuItem2.Name = "savzipMenuItem2"
        Me.savzipMenuItem2.Size = New System.Drawing.Size(208, 22)
        Me.savzipMenuItem2.Text = "Save + Zip"
        'savzippassMenuItem3
        Me.savzippassMenuItem3.Name = "savzippassMenuItem3"
        Me.savzippassMenuItem3.Size = New System.Drawing.Size(208, 22)
        Me.savzippassMenuItem3.Text = "Save + Zip with Password"
        'SaveToFileToolStripMenuItem
        Me.SaveToFileToolStripMenuItem.Name = "SaveToFileToolStripMenuItem"
        Me.SaveToFileToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SaveToFileToolStripMenuItem.Text = "Save As.."
        'ViwHstryToolStripMenuItem
        Me.ViwHstryToolStripMenuItem.Name = "ViwHstryToolStripMenuItem"
        Me.ViwHstryToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ViwHstryToolStripMenuItem.Text = "View History"
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.StartToolStripMenuItem, Me.MessageToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1207, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(66, 20)
        Me.ToolStripMenuItem1.Text = "Contacts"
        'ContactsToolStripMenuItem
        Me.ContactsToolStripMenuItem.Name = "ContactsToolStripMenuItem"
        Me.ContactsToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ContactsToolStripMenuItem.Text = "Contacts"
        'ExitToolStripMenuItem
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        'StartToolStripMenuItem
        Me.StartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportFileMenuItem, Me.UnzpToolStripMenuItem, Me.UnzlodeMenuItem, Me.unzpassMenuItem, Me.ZpToolStripMenuItem})
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.StartToolStripMenuItem.Text = "File"
        'ImportFileMenuItem
        Me.ImportFileMenuItem.Name = "ImportFileMenuItem"
        Me.ImportFileMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ImportFileMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ImportFileMenuItem.Text = "Import File"
        'UnzpToolStripMenuItem
        Me.UnzpToolStripMenuItem.Name = "UnzpToolStripMenuItem"
        Me.UnzpToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.UnzpToolStripMenuItem.Text = "Unzip"
        'UnzlodeMenuItem
        Me.UnzlodeMenuItem.Name = "UnzlodeMenuItem"
        Me.UnzlodeMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.UnzlodeMenuItem.Text = "Unzip + View.."
        'unzpassMenuItem
        Me.unzpassMenuItem.Name = "unzpassMenuItem"
        Me.unzpassMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.unzpassMenuItem.Text = "Unzip With  Password"
        'ZpToolStripMenuItem
        Me.ZpToolStripMenuItem.Name = "ZpToolStripMenuItem"
        Me.ZpToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ZpToolStripMenuItem.Text = "Zip File.."
        'MessageToolStripMenuItem
        Me.MessageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.atchfleMenuItem, Me.decrpMenuItem, Me.EncypMenuItem, Me.savzpMenuItem2, Me.SavzipasMenuItem, Me.svasMenuItem, Me.SendToolStripMenuItem, Me.sndbythedatMenuItem2, Me.shwpasswrdToolStripMenuItem, Me.SpekeToolStripMenuItem, Me.VueHistoryToolStripMenuItem, Me.VueMessageToolStripMenuItem})
        Me.MessageToolStripMenuItem.Name = "MessageToolStripMenuItem"
        Me.MessageToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.MessageToolStripMenuItem.Text = "Message"
        'atchfleMenuItem
        Me.atchfleMenuItem.Name = "atchfleMenuItem"
        Me.atchfleMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.atchfleMenuItem.Text = "Attach File"
        'decrpMenuItem
        Me.decrpMenuItem.Name = "decrpMenuItem"
        Me.decrpMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.decrpMenuItem.Text = "Decrypt"
        'EncypMenuItem
        Me.EncypMenuItem.Name = "EncypMenuItem"
        Me.EncypMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EncypMenuItem.Text = "Encrypt"
        'savzpMenuItem2
        Me.savzpMenuItem2.Name = "savzpMenuItem2"
        Me.savzpMenuItem2.Size = New System.Drawing.Size(208, 22)
        Me.savzpMenuItem2.Text = "Save + Zip"
        'SavzipasMenuItem
        Me.SavzipasMenuItem.Name = "SavzipasMenuItem"
        Me.SavzipasMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SavzipasMenuItem.Text = "Save + Zip with Password"
        'svasMenuItem
        Me.svasMenuItem.Name = "svasMenuItem"
        Me.svasMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.svasMenuItem.Text = "Save As.."
        'SendToolStripMenuItem
        Me.SendToolStripMenuItem.Name = "SendToolStripMenuItem"
        Me.SendToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SendToolStripMenuItem.Text = "Send"
        'sndbythedatMenuItem2
        Me.sndbythedatMenuItem2.Name = "sndbythedatMenuItem2"
        Me.sndbythedatMenuItem2.Size = New System.Drawing.Size(208, 22)
        Me.sndbythedatMenuItem2.Text = "Send by date"
        'shwpasswrdToolStripMenuItem
        Me.shwpasswrdToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HdPasswordToolStripMenuItem})
        Me.shwpasswrdToolStripMenuItem.Name = "shwpasswrdToolStripMenuItem"
        Me.shwpasswrdToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.shwpasswrdToolStripMenuItem.Text = "Show password"
        'HdPasswordToolStripMenuItem
        Me.HdPasswordToolStripMenuItem.Name = "HdPasswordToolStripMenuItem"
        Me.HdPasswordToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HdPasswordToolStripMenuItem.Text = "Hide password"
        'SpekeToolStripMenuItem
        Me.SpekeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PawsToolStripMenuItem})
        Me.SpekeToolStripMenuItem.Name = "SpekeToolStripMenuItem"
        Me.SpekeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SpekeToolStripMenuItem.Text = "Speak It"
        'PawsToolStripMenuItem
        Me.PawsToolStripMenuItem.Name = "PawsToolStripMenuItem"
        Me.PawsToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.PawsToolStripMenuItem.Text = "Pause"
        Me.PawsToolStripMenuItem.Visible = False
        'VueHistoryToolStripMenuItem
        Me.VueHistoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HidhistryToolStripMenuItem})
        Me.VueHistoryToolStripMenuItem.Name = "VueHistoryToolStripMenuItem"
        Me.VueHistoryToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.VueHistoryToolStripMenuItem.Text = "View History"
        'HidhistryToolStripMenuItem
        Me.HidhistryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CleerHistoryToolStripMenuItem})
        Me.HidhistryToolStripMenuItem.Name = "HidhistryToolStripMenuItem"
        Me.HidhistryToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.HidhistryToolStripMenuItem.Text = "Hide History"
        'CleerHistoryToolStripMenuItem
        Me.CleerHistoryToolStripMenuItem.Name = "CleerHistoryToolStripMenuItem"
        Me.CleerHistoryToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CleerHistoryToolStripMenuItem.Text = "Clear History"
        'VueMessageToolStripMenuItem
        Me.VueMessageToolStripMenuItem.Name = "VueMessageToolStripMenuItem"
        Me.VueMessageToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.VueMessageToolStripMenuItem.Text = "View Message"
        'SettingsToolStripMenuItem
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem1})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        'SettingsToolStripMenuItem1
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(116, 22)
        Me.SettingsToolStripMenuItem1.Text = "Settings"
        'HelpToolStripMenuItem2
        Me.HelpToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutEmailEncrypterToolStripMenuItem, Me.ContactToolStripMenuItem, Me.HelpToolStripMenuItem3, Me.OrderToolStripMenuItem, Me.UnlockToolStripMenuItem})
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem2.Text = "Help"
        'AboutEmailEncrypterToolStripMenuItem
        Me.AboutEmailEncrypterToolStripMenuItem.Name = "AboutEmailEncrypterToolStripMenuItem"
        Me.AboutEmailEncrypterToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutEmailEncrypterToolStripMenuItem.Text = "About"
        'ContactToolStripMenuItem
        Me.ContactToolStripMenuItem.Name = "ContactToolStripMenuItem"
        Me.ContactToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ContactToolStripMenuItem.Text = "Contact"
        'HelpToolStripMenuItem3
        Me.HelpToolStripMenuItem3.Name = "HelpToolStripMenuItem3"
        Me.HelpToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        Me.HelpToolStripMenuItem3.Text = "Help"
        'OrderToolStripMenuItem
        Me.OrderToolStripMenuItem.Name = "OrderToolStripMenuItem"
        Me.OrderToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OrderToolStripMenuItem.Text = "Order"
        'UnlockToolStripMenuItem
        Me.UnlockToolStripMenuItem.Name = "UnlockToolStripMenuItem"
        Me.UnlockToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UnlockToolStripMenuItem.Text = "Unlock"
        'encryptButton
        Me.encryptButton.BackColor = System.Drawing.Color.SteelBlue
        Me.encryptButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.encryptButton.ForeColor = System.Drawing.Color.Aqua
        Me.encryptButton.Location = New System.Drawing.Point(505, 657)
        Me.encryptButton.Name = "encryptButton"
        Me.encryptButton.Size = New System.Drawing.Size(67, 23)
        Me.encryptButton.TabIndex = 4
        Me.encryptButton.Text = "Encrypt"
        Me.encryptToolTip.SetToolTip(Me.encryptButton, "Encrypt Plain Text")
        Me.encryptButton.UseVisualStyleBackColor = False
        'userTextBox
        Me.userTextBox.Location = New System.Drawing.Point(57, 251)
        Me.userTextBox.Name = "userTextBox"
        Me.userTextBox.Size = New System.Drawing.Size(148, 20)
        Me.userTextBox.TabIndex = 7
        Me.userTextBox.Visible = False
        'passwordTextBox
        Me.passwordTextBox.Location = New System.Drawing.Point(283, 695)
        Me.passwordTextBox.Name = "passwordTextBox"
        Me.passwordTextBox.Size = New System.Drawing.Size(148, 20)
        Me.passwordTextBox.TabIndex = 8
        Me.passwordTextBox.Visible = False
        'srvrhostTextBox
        Me.srvrhostTextBox.Location = New System.Drawing.Point(57, 300)
        Me.srvrhostTextBox.Name = "srvrhostTextBox"
        Me.srvrhostTextBox.Size = New System.Drawing.Size(148, 20)
        Me.srvrhostTextBox.TabIndex = 9
        Me.srvrhostTextBox.Visible = False
        'SubjectTextBox
        Me.SubjectTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubjectTextBox.Location = New System.Drawing.Point(707, 134)
        Me.SubjectTextBox.Name = "SubjectTextBox"
        Me.SubjectTextBox.Size = New System.Drawing.Size(367, 20)
        Me.SubjectTextBox.TabIndex = 2
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        Me.Label1.Location = New System.Drawing.Point(708, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Subject:"
        'PictureBox1
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(483, 153)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 19)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'RecipientTextBox
        Me.RecipientTextBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.RecipientTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.RecipientTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecipientTextBox.Location = New System.Drawing.Point(166, 134)
        Me.RecipientTextBox.Name = "RecipientTextBox"
        Me.RecipientTextBox.Size = New System.Drawing.Size(342, 20)
        Me.RecipientTextBox.TabIndex = 1
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        Me.Label2.Location = New System.Drawing.Point(167, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Recipient:"
        'paidbox
        Me.paidbox.AutoSize = True
        Me.paidbox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.paidbox.Location = New System.Drawing.Point(99, 277)
        Me.paidbox.Name = "paidbox"
        Me.paidbox.Size = New System.Drawing.Size(46, 17)
        Me.paidbox.TabIndex = 86
        Me.paidbox.Text = "paid"
        Me.paidbox.UseVisualStyleBackColor = True
        Me.paidbox.Visible = False
        'sndrTextBox
        Me.sndrTextBox.Location = New System.Drawing.Point(57, 225)
        Me.sndrTextBox.Name = "sndrTextBox"
        Me.sndrTextBox.Size = New System.Drawing.Size(148, 20)
        Me.sndrTextBox.TabIndex = 87
        Me.sndrTextBox.Visible = False
        'encryptdCheckBox
        Me.encryptdCheckBox.AutoSize = True
        Me.encryptdCheckBox.Checked = True
        Me.encryptdCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.encryptdCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.encryptdCheckBox.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.encryptdCheckBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.encryptdCheckBox.Location = New System.Drawing.Point(958, 660)
        Me.encryptdCheckBox.Name = "encryptdCheckBox"
        Me.encryptdCheckBox.Size = New System.Drawing.Size(116, 17)
        Me.encryptdCheckBox.TabIndex = 88
        Me.encryptdCheckBox.Text = "Send Encrypted"
        Me.encryptdCheckBox.UseVisualStyleBackColor = True
        'DeecryptButton
        Me.DeecryptButton.BackColor = System.Drawing.Color.SteelBlue
        Me.DeecryptButton.ForeColor = System.Drawing.Color.Aqua
        Me.DeecryptButton.Location = New System.Drawing.Point(664, 657)
        Me.DeecryptButton.Name = "DeecryptButton"
        Me.DeecryptButton.Size = New System.Drawing.Size(67, 23)
        Me.DeecryptButton.TabIndex = 5
        Me.DeecryptButton.Text = "Decrypt"
        Me.decryptToolTip.SetToolTip(Me.DeecryptButton, "Decrypt coded message")
        Me.DeecryptButton.UseVisualStyleBackColor = False
        'colorTextBoxR
        Me.colorTextBoxR.Location = New System.Drawing.Point(57, 190)
        Me.colorTextBoxR.Name = "colorTextBoxR"
        Me.colorTextBoxR.Size = New System.Drawing.Size(51, 20)
        Me.colorTextBoxR.TabIndex = 89
        Me.colorTextBoxR.Visible = False
        'colorTextBoxG
        Me.colorTextBoxG.Location = New System.Drawing.Point(57, 163)
        Me.colorTextBoxG.Name = "colorTextBoxG"
        Me.colorTextBoxG.Size = New System.Drawing.Size(51, 20)
        Me.colorTextBoxG.TabIndex = 91
        Me.colorTextBoxG.Visible = False
        'colorTextBoxB
        Me.colorTextBoxB.Location = New System.Drawing.Point(288, 160)
        Me.colorTextBoxB.Name = "colorTextBoxB"
        Me.colorTextBoxB.Size = New System.Drawing.Size(51, 20)
        Me.colorTextBoxB.TabIndex = 92
        Me.colorTextBoxB.Visible = False
        'ipadrssTextBox
        Me.ipadrssTextBox.Location = New System.Drawing.Point(79, 321)
        Me.ipadrssTextBox.Name = "ipadrssTextBox"
        Me.ipadrssTextBox.Size = New System.Drawing.Size(126, 20)
        Me.ipadrssTextBox.TabIndex = 97
        Me.ipadrssTextBox.Visible = False
        'Timer1
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 900
        'txtTime
        Me.txtTime.Location = New System.Drawing.Point(144, 199)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(29, 20)
        Me.txtTime.TabIndex = 98
        Me.txtTime.Text = "0"
        Me.txtTime.Visible = False
        'cntctsListBox
        Me.cntctsListBox.FormattingEnabled = True
        Me.cntctsListBox.Location = New System.Drawing.Point(1110, 225)
        Me.cntctsListBox.Name = "cntctsListBox"
        Me.cntctsListBox.Size = New System.Drawing.Size(217, 264)
        Me.cntctsListBox.TabIndex = 99
        Me.cntctsListBox.Visible = False
        'fullnameTextBox
        Me.fullnameTextBox.Location = New System.Drawing.Point(211, 277)
        Me.fullnameTextBox.Name = "fullnameTextBox"
        Me.fullnameTextBox.Size = New System.Drawing.Size(158, 20)
        Me.fullnameTextBox.TabIndex = 100
        Me.fullnameTextBox.Visible = False
        'ListBox2
        Me.ListBox2.BackColor = System.Drawing.Color.DarkSalmon
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ListBox2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 17
        Me.ListBox2.Location = New System.Drawing.Point(68, 478)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(283, 344)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 101
        Me.ListBox2.Visible = False
        'ListBox1
        Me.ListBox1.BackColor = System.Drawing.Color.DarkSalmon
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ListBox1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Location = New System.Drawing.Point(68, 347)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(283, 344)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 102
        Me.ListBox1.Visible = False
        'emalTextBox
        Me.emalTextBox.Location = New System.Drawing.Point(211, 300)
        Me.emalTextBox.Name = "emalTextBox"
        Me.emalTextBox.Size = New System.Drawing.Size(158, 20)
        Me.emalTextBox.TabIndex = 103
        Me.emalTextBox.Visible = False
        'savfleTextBox
        Me.savfleTextBox.Location = New System.Drawing.Point(211, 321)
        Me.savfleTextBox.Name = "savfleTextBox"
        Me.savfleTextBox.Size = New System.Drawing.Size(158, 20)
        Me.savfleTextBox.TabIndex = 106
        Me.savfleTextBox.Visible = False
        'savdpasswordTextBox
        Me.savdpasswordTextBox.Location = New System.Drawing.Point(211, 347)
        Me.savdpasswordTextBox.Name = "savdpasswordTextBox"
        Me.savdpasswordTextBox.Size = New System.Drawing.Size(158, 20)
        Me.savdpasswordTextBox.TabIndex = 107
        Me.savdpasswordTextBox.Visible = False
        'RichTextBox1
        Me.RichTextBox1.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.RichTextBox1.ContextMenuStrip = Me.decryptContextMenuStrip
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Navy
        Me.RichTextBox1.Location = New System.Drawing.Point(167, 190)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(907, 469)
        Me.RichTextBox1.TabIndex = 108
        Me.RichTextBox1.Text = ""
        'attachTextBox5
        Me.attachTextBox5.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox5.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox5.Location = New System.Drawing.Point(732, 831)
        Me.attachTextBox5.Name = "attachTextBox5"
        Me.attachTextBox5.ReadOnly = True
        Me.attachTextBox5.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox5.TabIndex = 113
        Me.attachTextBox5.TabStop = False
        Me.attachTextBox5.Visible = False
        'attachmntsContextMenuStrip1
        Me.attachmntsContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem})
        Me.attachmntsContextMenuStrip1.Name = "attachmntsContextMenuStrip1"
        Me.attachmntsContextMenuStrip1.Size = New System.Drawing.Size(118, 26)
        'RemoveToolStripMenuItem
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove"
        'attachTextBox4
        Me.attachTextBox4.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox4.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox4.Location = New System.Drawing.Point(732, 793)
        Me.attachTextBox4.Name = "attachTextBox4"
        Me.attachTextBox4.ReadOnly = True
        Me.attachTextBox4.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox4.TabIndex = 112
        Me.attachTextBox4.TabStop = False
        Me.attachTextBox4.Visible = False
        'attachTextBox3
        Me.attachTextBox3.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox3.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox3.Location = New System.Drawing.Point(732, 756)
        Me.attachTextBox3.Name = "attachTextBox3"
        Me.attachTextBox3.ReadOnly = True
        Me.attachTextBox3.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox3.TabIndex = 111
        Me.attachTextBox3.TabStop = False
        Me.attachTextBox3.Visible = False
        'attachTextBox2
        Me.attachTextBox2.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox2.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox2.Location = New System.Drawing.Point(732, 717)
        Me.attachTextBox2.Name = "attachTextBox2"
        Me.attachTextBox2.ReadOnly = True
        Me.attachTextBox2.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox2.TabIndex = 110
        Me.attachTextBox2.TabStop = False
        Me.attachTextBox2.Visible = False
        'attachTextBox1
        Me.attachTextBox1.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox1.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox1.Location = New System.Drawing.Point(732, 680)
        Me.attachTextBox1.Name = "attachTextBox1"
        Me.attachTextBox1.ReadOnly = True
        Me.attachTextBox1.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox1.TabIndex = 109
        Me.attachTextBox1.TabStop = False
        Me.attachTextBox1.Visible = False
        'hstryRichTextBox
        Me.hstryRichTextBox.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.hstryRichTextBox.ContextMenuStrip = Me.hstryContextMenu
        Me.hstryRichTextBox.ForeColor = System.Drawing.Color.DodgerBlue
        Me.hstryRichTextBox.Location = New System.Drawing.Point(399, 186)
        Me.hstryRichTextBox.Name = "hstryRichTextBox"
        Me.hstryRichTextBox.ReadOnly = True
        Me.hstryRichTextBox.Size = New System.Drawing.Size(741, 411)
        Me.hstryRichTextBox.TabIndex = 114
        Me.hstryRichTextBox.Text = ""
        Me.hstryRichTextBox.Visible = False
        'hstryContextMenu
        Me.hstryContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClrHistoryToolStripMenuItem, Me.HdHistoryToolStripMenuItem, Me.VwMessgeToolStripMenuItem})
        Me.hstryContextMenu.Name = "hstryContextMenu"
        Me.hstryContextMenu.Size = New System.Drawing.Size(149, 70)
        'ClrHistoryToolStripMenuItem
        Me.ClrHistoryToolStripMenuItem.Name = "ClrHistoryToolStripMenuItem"
        Me.ClrHistoryToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ClrHistoryToolStripMenuItem.Text = "Clear History"
        'HdHistoryToolStripMenuItem
        Me.HdHistoryToolStripMenuItem.Name = "HdHistoryToolStripMenuItem"
        Me.HdHistoryToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.HdHistoryToolStripMenuItem.Text = "Hide History"
        'VwMessgeToolStripMenuItem
        Me.VwMessgeToolStripMenuItem.Name = "VwMessgeToolStripMenuItem"
        Me.VwMessgeToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.VwMessgeToolStripMenuItem.Text = "View Message"
        'txtcolrPictureBox
        Me.txtcolrPictureBox.Image = CType(resources.GetObject("txtcolrPictureBox.Image"), System.Drawing.Image)
        Me.txtcolrPictureBox.Location = New System.Drawing.Point(681, 160)
        Me.txtcolrPictureBox.Name = "txtcolrPictureBox"
        Me.txtcolrPictureBox.Size = New System.Drawing.Size(45, 30)
        Me.txtcolrPictureBox.TabIndex = 115
        Me.txtcolrPictureBox.TabStop = False
        Me.txtclrToolTip.SetToolTip(Me.txtcolrPictureBox, "Text color")
        'fnttPictureBox
        Me.fnttPictureBox.Image = CType(resources.GetObject("fnttPictureBox.Image"), System.Drawing.Image)
        Me.fnttPictureBox.Location = New System.Drawing.Point(648, 163)
        Me.fnttPictureBox.Name = "fnttPictureBox"
        Me.fnttPictureBox.Size = New System.Drawing.Size(27, 28)
        Me.fnttPictureBox.TabIndex = 116
        Me.fnttPictureBox.TabStop = False
        Me.fntToolTip.SetToolTip(Me.fnttPictureBox, "Font")
        'BoldLabel
        Me.BoldLabel.AutoSize = True
        Me.BoldLabel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BoldLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.75!, System.Drawing.FontStyle.Bold)
        Me.BoldLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BoldLabel.Location = New System.Drawing.Point(547, 167)
        Me.BoldLabel.Name = "BoldLabel"
        Me.BoldLabel.Size = New System.Drawing.Size(21, 20)
        Me.BoldLabel.TabIndex = 320
        Me.BoldLabel.Text = "B"
        Me.bldToolTip.SetToolTip(Me.BoldLabel, "Bold")
        'ItlicLabel
        Me.ItlicLabel.AutoSize = True
        Me.ItlicLabel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ItlicLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ItlicLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ItlicLabel.Location = New System.Drawing.Point(574, 167)
        Me.ItlicLabel.Name = "ItlicLabel"
        Me.ItlicLabel.Size = New System.Drawing.Size(15, 20)
        Me.ItlicLabel.TabIndex = 321
        Me.ItlicLabel.Text = "I"
        Me.italcToolTip.SetToolTip(Me.ItlicLabel, "Italic")
        'UdrlineLabel
        Me.UdrlineLabel.AutoSize = True
        Me.UdrlineLabel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.UdrlineLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.75!, System.Drawing.FontStyle.Bold)
        Me.UdrlineLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.UdrlineLabel.Location = New System.Drawing.Point(594, 167)
        Me.UdrlineLabel.Name = "UdrlineLabel"
        Me.UdrlineLabel.Size = New System.Drawing.Size(22, 20)
        Me.UdrlineLabel.TabIndex = 322
        Me.UdrlineLabel.Text = "U"
        Me.undrlneToolTip.SetToolTip(Me.UdrlineLabel, "Underline")
        'planeLabel
        Me.planeLabel.AutoSize = True
        Me.planeLabel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.planeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.75!, System.Drawing.FontStyle.Bold)
        Me.planeLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.planeLabel.Location = New System.Drawing.Point(622, 167)
        Me.planeLabel.Name = "planeLabel"
        Me.planeLabel.Size = New System.Drawing.Size(20, 20)
        Me.planeLabel.TabIndex = 323
        Me.planeLabel.Text = "P"
        Me.planeToolTip.SetToolTip(Me.planeLabel, "Plain Text")
        'psswrdLabel
        Me.psswrdLabel.AutoSize = True
        Me.psswrdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.psswrdLabel.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.psswrdLabel.Location = New System.Drawing.Point(285, 682)
        Me.psswrdLabel.Name = "psswrdLabel"
        Me.psswrdLabel.Size = New System.Drawing.Size(65, 13)
        Me.psswrdLabel.TabIndex = 324
        Me.psswrdLabel.Text = "Password:"
        Me.psswrdLabel.Visible = False
        'PictureBox2
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(513, 163)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(28, 26)
        Me.PictureBox2.TabIndex = 325
        Me.PictureBox2.TabStop = False
        Me.BackcolrToolTip.SetToolTip(Me.PictureBox2, "BackColor")
        'MonthCalendar1
        Me.MonthCalendar1.Location = New System.Drawing.Point(91, 660)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.MinDate = New Date(2013, 11, 20, 0, 0, 0, 0)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 326
        Me.MonthCalendar1.TitleForeColor = System.Drawing.Color.DarkGreen
        'msgssndateTextBox
        Me.msgssndateTextBox.Location = New System.Drawing.Point(1056, 60)
        Me.msgssndateTextBox.Name = "msgssndateTextBox"
        Me.msgssndateTextBox.Size = New System.Drawing.Size(148, 20)
        Me.msgssndateTextBox.TabIndex = 327
        Me.msgssndateTextBox.Visible = False
        'flderscntListBox
        Me.flderscntListBox.BackColor = System.Drawing.Color.DarkSalmon
        Me.flderscntListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.flderscntListBox.ForeColor = System.Drawing.Color.DodgerBlue
        Me.flderscntListBox.FormattingEnabled = True
        Me.flderscntListBox.ItemHeight = 17
        Me.flderscntListBox.Location = New System.Drawing.Point(303, 315)
        Me.flderscntListBox.Name = "flderscntListBox"
        Me.flderscntListBox.Size = New System.Drawing.Size(530, 344)
        Me.flderscntListBox.Sorted = True
        Me.flderscntListBox.TabIndex = 329
        Me.flderscntListBox.Visible = False
        'nwmsgeButton
        Me.nwmsgeButton.BackColor = System.Drawing.Color.SteelBlue
        Me.nwmsgeButton.ForeColor = System.Drawing.Color.Aqua
        Me.nwmsgeButton.Location = New System.Drawing.Point(572, 657)
        Me.nwmsgeButton.Name = "nwmsgeButton"
        Me.nwmsgeButton.Size = New System.Drawing.Size(91, 23)
        Me.nwmsgeButton.TabIndex = 330
        Me.nwmsgeButton.Text = "New Message"
        Me.nwmsgToolTip.SetToolTip(Me.nwmsgeButton, "Clears all text")
        Me.nwmsgeButton.UseVisualStyleBackColor = False
        'ComboBox1
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Time:", "12:00:00 AM", "12:15:00 AM", "12:30:00 AM", "12:45:00 AM", "1:00:00 AM", "1:15:00 AM", "1:30:00 AM", "1:45:00 AM", "2:00:00 AM", "2:15:00 AM", "2:30:00 AM", "2:45:00 AM", "3:00:00 AM", "3:15:00 AM", "3:30:00 AM", "3:45:00 AM", "4:00:00 AM", "4:15:00 AM", "4:30:00 AM", "4:45:00 AM", "5:00:00 AM", "5:15:00 AM", "5:30:00 AM", "5:45:00 AM", "6:00:00 AM", "6:15:00 AM", "6:30:00 AM", "6:45:00 AM", "7:00:00 AM", "7:15:00 AM", "7:30:00 AM", "7:45:00 AM", "8:00:00 AM", "8:15:00 AM", "8:30:00 AM", "8:45:00 AM", "9:00:00 AM", "9:15:00 AM", "9:30:00 AM", "9:45:00 AM", "10:00:00 AM", "10:15:00 AM", "10:30:00 AM", "10:45:00 AM", "11:00:00 AM", "11:15:00 AM", "11:30:00 AM", "11:45:00 AM", "12:00:00 PM", "12:15:00 PM", "12:30:00 PM", "12:45:00 PM", "1:00:00 PM", "1:15:00 PM", "1:30:00 PM", "1:45:00 PM", "2:00:00 PM", "2:15:00 PM", "2:30:00 PM", "2:45:00 PM", "3:00:00 PM", "3:15:00 PM", "3:30:00 PM", "3:45:00 PM", "4:00:00 PM", "4:15:00 PM", "4:30:00 PM", "4:45:00 PM", "5:00:00 PM", "5:15:00 PM", "5:30:00 PM", "5:45:00 PM", "6:00:00 PM", "6:15:00 PM", "6:30:00 PM", "6:45:00 PM", "7:00:00 PM", "7:15:00 PM", "7:30:00 PM", "7:45:00 PM", "8:00:00 PM", "8:15:00 PM", "8:30:00 PM", "8:45:00 PM", "9:00:00 PM", "9:15:00 PM", "9:30:00 PM", "9:45:00 PM", "10:00:00 PM", "10:15:00 PM", "10:30:00 PM", "10:45:00 PM", "11:00:00 PM", "11:15:00 PM", "11:30:00 PM", "11:45:00 PM", "12:00:00 AM"})
        Me.ComboBox1.Location = New System.Drawing.Point(91, 640)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox1.TabIndex = 331
        Me.ComboBox1.Text = "Time:"
        'msgcntTextBox
        Me.msgcntTextBox.Location = New System.Drawing.Point(1021, 8)
        Me.msgcntTextBox.Name = "msgcntTextBox"
        Me.msgcntTextBox.Size = New System.Drawing.Size(29, 20)
        Me.msgcntTextBox.TabIndex = 332
        Me.msgcntTextBox.Text = "0"
        Me.msgcntTextBox.Visible = False
        'msgstosenddatListBox
        Me.msgstosenddatListBox.BackColor = System.Drawing.Color.RosyBrown
        Me.msgstosenddatListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.msgstosenddatListBox.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.msgstosenddatListBox.FormattingEnabled = True
        Me.msgstosenddatListBox.ItemHeight = 17
        Me.msgstosenddatListBox.Location = New System.Drawing.Point(303, 277)
        Me.msgstosenddatListBox.Name = "msgstosenddatListBox"
        Me.msgstosenddatListBox.Size = New System.Drawing.Size(140, 344)
        Me.msgstosenddatListBox.Sorted = False
        Me.msgstosenddatListBox.TabIndex = 333
        Me.msgstosenddatListBox.Visible = False
        'msgstosendfldrListBox
        Me.msgstosendfldrListBox.BackColor = System.Drawing.Color.RosyBrown
        Me.msgstosendfldrListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.msgstosendfldrListBox.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.msgstosendfldrListBox.FormattingEnabled = True
        Me.msgstosendfldrListBox.ItemHeight = 17
        Me.msgstosendfldrListBox.Location = New System.Drawing.Point(671, 277)
        Me.msgstosendfldrListBox.Name = "msgstosendfldrListBox"
        Me.msgstosendfldrListBox.Size = New System.Drawing.Size(492, 344)
        Me.msgstosendfldrListBox.Sorted = False
        Me.msgstosendfldrListBox.TabIndex = 334
        Me.msgstosendfldrListBox.Visible = False
        'msgstosendtimeListBox
        Me.msgstosendtimeListBox.BackColor = System.Drawing.Color.RosyBrown
        Me.msgstosendtimeListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.msgstosendtimeListBox.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.msgstosendtimeListBox.FormattingEnabled = True
        Me.msgstosendtimeListBox.ItemHeight = 17
        Me.msgstosendtimeListBox.Location = New System.Drawing.Point(459, 277)
        Me.msgstosendtimeListBox.Name = "msgstosendtimeListBox"
        Me.msgstosendtimeListBox.Size = New System.Drawing.Size(191, 344)
        Me.msgstosendtimeListBox.Sorted = False
        Me.msgstosendtimeListBox.TabIndex = 335
        Me.msgstosendtimeListBox.Visible = False
        'sndTimer
        Me.sndTimer.Enabled = True
        Me.sndTimer.Interval = 500
        'SndTime
        Me.SndTime.Location = New System.Drawing.Point(690, 385)
        Me.SndTime.Name = "SndTime"
        Me.SndTime.Size = New System.Drawing.Size(29, 20)
        Me.SndTime.TabIndex = 336
        Me.SndTime.Text = "0"
        Me.SndTime.Visible = False
        'attachTextBox5a
        Me.attachTextBox5a.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox5a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox5a.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox5a.Location = New System.Drawing.Point(594, 225)
        Me.attachTextBox5a.Name = "attachTextBox5a"
        Me.attachTextBox5a.ReadOnly = True
        Me.attachTextBox5a.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox5a.TabIndex = 341
        Me.attachTextBox5a.TabStop = False
        Me.attachTextBox5a.Visible = False
        'attachTextBox4a
        Me.attachTextBox4a.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox4a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox4a.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox4a.Location = New System.Drawing.Point(602, 251)
        Me.attachTextBox4a.Name = "attachTextBox4a"
        Me.attachTextBox4a.ReadOnly = True
        Me.attachTextBox4a.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox4a.TabIndex = 340
        Me.attachTextBox4a.TabStop = False
        Me.attachTextBox4a.Visible = False
        'attachTextBox3a
        Me.attachTextBox3a.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox3a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox3a.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox3a.Location = New System.Drawing.Point(233, 251)
        Me.attachTextBox3a.Name = "attachTextBox3a"
        Me.attachTextBox3a.ReadOnly = True
        Me.attachTextBox3a.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox3a.TabIndex = 339
        Me.attachTextBox3a.TabStop = False
        Me.attachTextBox3a.Visible = False
        'attachTextBox2a
        Me.attachTextBox2a.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox2a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox2a.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox2a.Location = New System.Drawing.Point(233, 225)
        Me.attachTextBox2a.Name = "attachTextBox2a"
        Me.attachTextBox2a.ReadOnly = True
        Me.attachTextBox2a.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox2a.TabIndex = 338
        Me.attachTextBox2a.TabStop = False
        Me.attachTextBox2a.Visible = False
        'attachTextBox1a
        Me.attachTextBox1a.ContextMenuStrip = Me.attachmntsContextMenuStrip1
        Me.attachTextBox1a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attachTextBox1a.ForeColor = System.Drawing.Color.SlateBlue
        Me.attachTextBox1a.Location = New System.Drawing.Point(224, 199)
        Me.attachTextBox1a.Name = "attachTextBox1a"
        Me.attachTextBox1a.ReadOnly = True
        Me.attachTextBox1a.Size = New System.Drawing.Size(344, 20)
        Me.attachTextBox1a.TabIndex = 337
        Me.attachTextBox1a.TabStop = False
        Me.attachTextBox1a.Visible = False
        'RichTextBox1a
        Me.RichTextBox1a.BackColor = System.Drawing.Color.Teal
        Me.RichTextBox1a.ContextMenuStrip = Me.decryptContextMenuStrip
        Me.RichTextBox1a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1a.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.RichTextBox1a.Location = New System.Drawing.Point(528, 467)
        Me.RichTextBox1a.Name = "RichTextBox1a"
        Me.RichTextBox1a.Size = New System.Drawing.Size(952, 469)
        Me.RichTextBox1a.TabIndex = 342
        Me.RichTextBox1a.Text = ""
        Me.RichTextBox1a.Visible = False
        'RecipientTextBoxA
        Me.RecipientTextBoxA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.RecipientTextBoxA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.RecipientTextBoxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecipientTextBoxA.Location = New System.Drawing.Point(1056, 8)
        Me.RecipientTextBoxA.Name = "RecipientTextBoxA"
        Me.RecipientTextBoxA.Size = New System.Drawing.Size(367, 20)
        Me.RecipientTextBoxA.TabIndex = 343
        Me.RecipientTextBoxA.Visible = False
        'SubjectTextBoxA
        Me.SubjectTextBoxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubjectTextBoxA.Location = New System.Drawing.Point(1056, 34)
        Me.SubjectTextBoxA.Name = "SubjectTextBoxA"
        Me.SubjectTextBoxA.Size = New System.Drawing.Size(367, 20)
        Me.SubjectTextBoxA.TabIndex = 344
        Me.SubjectTextBoxA.Visible = False
        'attach1Label
        Me.attach1Label.AutoSize = True
        Me.attach1Label.BackColor = System.Drawing.SystemColors.ControlLight
        Me.attach1Label.Location = New System.Drawing.Point(732, 666)
        Me.attach1Label.Name = "attach1Label"
        Me.attach1Label.Size = New System.Drawing.Size(70, 13)
        Me.attach1Label.TabIndex = 345
        Me.attach1Label.Text = "Attachment1:"
        Me.attach1Label.Visible = False
        'attach5Label
        Me.attach5Label.AutoSize = True
        Me.attach5Label.BackColor = System.Drawing.SystemColors.ControlLight
        Me.attach5Label.Location = New System.Drawing.Point(732, 817)
        Me.attach5Label.Name = "attach5Label"
        Me.attach5Label.Size = New System.Drawing.Size(70, 13)
        Me.attach5Label.TabIndex = 346
        Me.attach5Label.Text = "Attachment5:"
        Me.attach5Label.Visible = False
        'attach4Label
        Me.attach4Label.AutoSize = True
        Me.attach4Label.BackColor = System.Drawing.SystemColors.ControlLight
        Me.attach4Label.Location = New System.Drawing.Point(733, 780)
        Me.attach4Label.Name = "attach4Label"
        Me.attach4Label.Size = New System.Drawing.Size(70, 13)
        Me.attach4Label.TabIndex = 347
        Me.attach4Label.Text = "Attachment4:"
        Me.attach4Label.Visible = False
        'attach3Label
        Me.attach3Label.AutoSize = True
        Me.attach3Label.BackColor = System.Drawing.SystemColors.ControlLight
        Me.attach3Label.Location = New System.Drawing.Point(733, 743)
        Me.attach3Label.Name = "attach3Label"
        Me.attach3Label.Size = New System.Drawing.Size(70, 13)
        Me.attach3Label.TabIndex = 348
        Me.attach3Label.Text = "Attachment3:"
        Me.attach3Label.Visible = False
        'attach2Label
        Me.attach2Label.AutoSize = True
        Me.attach2Label.BackColor = System.Drawing.SystemColors.ControlLight
        Me.attach2Label.Location = New System.Drawing.Point(732, 704)
        Me.attach2Label.Name = "attach2Label"
        Me.attach2Label.Size = New System.Drawing.Size(70, 13)
        Me.attach2Label.TabIndex = 349
        Me.attach2Label.Text = "Attachment2:"
        Me.attach2Label.Visible = False
        'localregval
        Me.localregval.Location = New System.Drawing.Point(519, 341)
        Me.localregval.Name = "localregval"
        Me.localregval.Size = New System.Drawing.Size(72, 20)
        Me.localregval.TabIndex = 350
        Me.localregval.Visible = False
        'wnvrsn
        Me.wnvrsn.Location = New System.Drawing.Point(571, 432)
        Me.wnvrsn.Name = "wnvrsn"
        Me.wnvrsn.Size = New System.Drawing.Size(38, 20)
        Me.wnvrsn.TabIndex = 357
        Me.wnvrsn.Visible = False
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1207, 828)
        Me.Controls.Add(Me.wnvrsn)
        Me.Controls.Add(Me.encryptdCheckBox)
        Me.Controls.Add(Me.encryptButton)
        Me.Controls.Add(Me.DeecryptButton)
        Me.Controls.Add(Me.localregval)
        Me.Controls.Add(Me.attach2Label)
        Me.Controls.Add(Me.attach3Label)
        Me.Controls.Add(Me.attach4Label)
        Me.Controls.Add(Me.attach5Label)
        Me.Controls.Add(Me.attach1Label)
        Me.Controls.Add(Me.RecipientTextBoxA)
        Me.Controls.Add(Me.SubjectTextBoxA)
        Me.Controls.Add(Me.attachTextBox5a)
        Me.Controls.Add(Me.attachTextBox4a)
        Me.Controls.Add(Me.attachTextBox3a)
        Me.Controls.Add(Me.attachTextBox2a)
        Me.Controls.Add(Me.attachTextBox1a)
        Me.Controls.Add(Me.SndTime)
        Me.Controls.Add(Me.msgcntTextBox)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.nwmsgeButton)
        Me.Controls.Add(Me.msgssndateTextBox)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cntctsListBox)
        Me.Controls.Add(Me.psswrdLabel)
        Me.Controls.Add(Me.planeLabel)
        Me.Controls.Add(Me.UdrlineLabel)
        Me.Controls.Add(Me.ItlicLabel)
        Me.Controls.Add(Me.BoldLabel)
        Me.Controls.Add(Me.fnttPictureBox)
        Me.Controls.Add(Me.txtcolrPictureBox)
        Me.Controls.Add(Me.attachTextBox5)
        Me.Controls.Add(Me.attachTextBox4)
        Me.Controls.Add(Me.attachTextBox3)
        Me.Controls.Add(Me.attachTextBox2)
        Me.Controls.Add(Me.attachTextBox1)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.ipadrssTextBox)
        Me.Controls.Add(Me.colorTextBoxB)
        Me.Controls.Add(Me.colorTextBoxG)
        Me.Controls.Add(Me.colorTextBoxR)
        Me.Controls.Add(Me.sndrTextBox)
        Me.Controls.Add(Me.paidbox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RecipientTextBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SubjectTextBox)
        Me.Controls.Add(Me.srvrhostTextBox)
        Me.Controls.Add(Me.passwordTextBox)
        Me.Controls.Add(Me.userTextBox)
        Me.Controls.Add(Me.sendButton)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.msgstosenddatListBox)
        Me.Controls.Add(Me.msgstosendtimeListBox)
        Me.Controls.Add(Me.msgstosendfldrListBox)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.hstryRichTextBox)
        Me.Controls.Add(Me.flderscntListBox)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.savdpasswordTextBox)
        Me.Controls.Add(Me.savfleTextBox)
        Me.Controls.Add(Me.emalTextBox)
        Me.Controls.Add(Me.fullnameTextBox)
        Me.Controls.Add(Me.RichTextBox1a)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Double Encrypter"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.decryptContextMenuStrip.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.attachmntsContextMenuStrip1.ResumeLayout(False)
        Me.hstryContextMenu.ResumeLayout(False)
        CType(Me.txtcolrPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fnttPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
