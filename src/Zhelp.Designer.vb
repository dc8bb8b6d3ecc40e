<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zhelp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.hlpTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'hlpTextBox
        '
        Me.hlpTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hlpTextBox.Multiline = True
        Me.hlpTextBox.Name = "hlpTextBox"
        Me.hlpTextBox.ReadOnly = True
        Me.hlpTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.hlpTextBox.TabStop = False
        Me.hlpTextBox.Text = "Email Double Encrypter help" & vbCrLf & vbCrLf & _
            "Encrypt: the message text is set in a symbol font, then saved to Files/Safe.txt and turned into base64 text. Decrypt turns it back into readable text." & vbCrLf & _
            "New Message: clears the recipient, subject, message and attachments." & vbCrLf & _
            "Send Mail (Message > Send): sends the message and its attachments through the account set in Settings. Send Encrypted sends the text as it stands." & vbCrLf & _
            "Message > Send by date: pick a date on the calendar and a time in the box below it; the message is sent at that time while the program runs." & vbCrLf & _
            "Attach File (or the clip picture): adds up to five files. Right-click an attachment and choose Remove to drop it." & vbCrLf & _
            "Save As.., Save + Zip, Save + Zip with Password: save the message to a text file, zipped, or zipped with a password kept in the history." & vbCrLf & _
            "View History, Hide History, Clear History, View Message: show or clear the record of zip passwords." & vbCrLf & _
            "Show password / Hide password: shows or hides the mail account password." & vbCrLf & _
            "Speak It: reads plain message text aloud." & vbCrLf & _
            "B, I, U, P, colour and font pictures: format the message text; the square picture sets the back colour." & vbCrLf & _
            "File > Import File: loads a text file as the message. Zip File.., Unzip, Unzip + View.., Unzip With Password work on zip files." & vbCrLf & _
            "Contacts > Contacts: add, edit, remove and pick contacts with their photos. Contacts > Exit ends the program." & vbCrLf & _
            "Settings > Settings: your mail user name, password, SMTP host and sender address." & vbCrLf & _
            "Help > Order and Unlock: buy a program key and enter it to leave demo mode."
        '
        'Zhelp
        '
        Me.ClientSize = New System.Drawing.Size(520, 380)
        Me.Controls.Add(Me.hlpTextBox)
        Me.Name = "Zhelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents hlpTextBox As System.Windows.Forms.TextBox

End Class
