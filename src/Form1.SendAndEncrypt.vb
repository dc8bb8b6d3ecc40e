Imports System
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net.Mail
Imports System.Runtime
Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Declare all global variables
    Private t As System.Windows.Forms.TextBox
    Private at As System.Windows.Forms.ListBox
    Private be As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shared by the keyed constructor, which sets its Key and IV, and by DecryptpasswrdData, which
    ''' decrypts with them. With the parameterless constructor this code never sets Key or IV.
    ''' </summary>
    Private es As New TripleDESCryptoServiceProvider

    'Download the address list and show it in the list box
    Sub lodlst()


        ' wnvrsn must hold "32" or "64" to pick the base folder. Any other value downloads nothing
        ' and leaves ListBox1 unchanged.
        If wnvrsn.Text.ToString = "32" Then
            ' DownloadFile does not overwrite an existing file by default, so the old copy is
            ' deleted first. Without this the second download would throw.
            If IO.File.Exists("/Program Files/Email Double Encrypter/ips.txt") Then
                IO.File.Delete("/Program Files/Email Double Encrypter/ips.txt")
            End If
            My.Computer.Network.DownloadFile("http://vendor.example/ips.txt", "/Program Files/Email Double Encrypter/ips.txt")
            Dim passwordFromFile As StreamReader
            passwordFromFile = New StreamReader("/Program Files/Email Double Encrypter/ips.txt")
            ' Each line of the downloaded file becomes one list item. Items are appended without
            ' clearing the list, so calling this twice lists every address twice.
            Do While passwordFromFile.EndOfStream = False
                Me.ListBox1.Items.Add(passwordFromFile.ReadLine.ToString)
            Loop
            passwordFromFile.Close()

        End If

        If wnvrsn.Text.ToString = "64" Then
            ' Same steps as the "32" branch, but under the (x86) folder.
            If IO.File.Exists("/Program Files (x86)/Email Double Encrypter/ips.txt") Then
                IO.File.Delete("/Program Files (x86)/Email Double Encrypter/ips.txt")
            End If
            My.Computer.Network.DownloadFile("http://vendor.example/ips.txt", "/Program Files (x86)/Email Double Encrypter/ips.txt")
            Dim passwordFromFile As StreamReader
            passwordFromFile = New StreamReader("/Program Files (x86)/Email Double Encrypter/ips.txt")
            Do While passwordFromFile.EndOfStream = False
                Me.ListBox1.Items.Add(passwordFromFile.ReadLine.ToString)
            Loop
            passwordFromFile.Close()

        End If

    End Sub

    'Retrieve email user name
    Sub getemailusername()


        Dim retrieveusername As String
        Dim allinuserkey As Microsoft.Win32.RegistryKey
        ' The key is opened read-only. When the key is missing the box is left as it was. When the
        ' key exists but has no "User Name" value, GetValue returns the default 0, whose text "0"
        ' clears the box and leaves it empty.
        allinuserkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Email User name", False)
        If allinuserkey Is Nothing Then Exit Sub
        retrieveusername = allinuserkey.GetValue("User Name", 0).ToString()
        allinuserkey.Close()
        userTextBox.Text = ""
        ' A stored user name of exactly "0" cannot be told apart from a missing value and is
        ' treated as empty.
        If retrieveusername = "0" Then Exit Sub
        userTextBox.Text = retrieveusername.ToString

    End Sub

    'Retrieve email password
    Sub getemailpassword()

        Dim password As String = "/Program Files/Email Double Encrypter/crdntl.txt"
        ' The path follows wnvrsn. Any value other than "64" keeps the Program Files path.
        If wnvrsn.Text = "64" Then
            password = "/Program Files (x86)/Email Double Encrypter/crdntl.txt"
        End If

        If IO.File.Exists(password.ToString) Then
            Dim passwordFromFile As StreamReader
            passwordFromFile = IO.File.OpenText(password.ToString)
            ' Every line overwrites the box, so only the last line of the file is kept.
            Do While passwordFromFile.EndOfStream = False
                Me.passwordTextBox.Text = passwordFromFile.ReadLine
            Loop
            passwordFromFile.Close()
            Application.DoEvents()
        End If
        ' This runs even when the file is missing, so it decodes whatever the box already holds.
        ' Empty text decodes to no bytes and leaves the box empty. Text that is not Base64 throws,
        ' and nothing here catches it. Every four Base64 characters give three bytes, which are
        ' then read as UTF-8.
        Dim decodedbytes As Byte() = Convert.FromBase64String(passwordTextBox.Text.ToString)
        passwordTextBox.Text = System.Text.Encoding.UTF8.GetString(decodedbytes)
    End Sub


    'Retrieve smtp server host
    Sub getemailserverhost()

        Dim retrievehost As String
        Dim allinuserkey As Microsoft.Win32.RegistryKey
        ' Same pattern as getemailusername. A missing key leaves the box alone, and a missing
        ' "Host" value clears it.
        allinuserkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Email Server", False)
        If allinuserkey Is Nothing Then Exit Sub
        retrievehost = allinuserkey.GetValue("Host", 0).ToString()
        allinuserkey.Close()
        srvrhostTextBox.Text = ""
        If retrievehost = "0" Then Exit Sub

        srvrhostTextBox.Text = retrievehost.ToString

    End Sub

    'Populate sender email textbox to default sender
    Sub getdefaultemail()


        Dim retrievesndr As String
        Dim allinuserkey As Microsoft.Win32.RegistryKey
        ' Same pattern again, for the "Sender Email" value.
        allinuserkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Email Sender", False)
        If allinuserkey Is Nothing Then Exit Sub
        retrievesndr = allinuserkey.GetValue("Sender Email", 0).ToString()
        allinuserkey.Close()
        sndrTextBox.Text = ""
        If retrievesndr = "0" Then Exit Sub
        sndrTextBox.Text = retrievesndr.ToString

    End Sub

    'Diplay form for entering and storing of credentials
    Sub lodecradentials()

        ' A new form is shown on every call. The send paths call this only after scanning the open
        ' forms for one whose text contains "Cradentials".
        Dim frmcred As New Cradentials
        frmcred.Show()

    End Sub

    'Send email
    Private Sub sendButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sendButton.Click

        'If not paid account then send plain text messages only
        If RichTextBox1.Font.FontFamily.Name.ToString <> "Microsoft Sans Serif" And paidbox.CheckState = CheckState.Unchecked Then
            ' This checks the control's Font property, not SelectionFont. Demo mode is when
            ' paidbox is unchecked.
            MsgBox("Only plain text can be sent in demo mode.", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Declare variables
        Dim frmcredentls As Integer = 0
        Dim fntn As String

        ' The fields are checked in order: user, password, host, sender, recipient, subject. The
        ' method stops at the first empty one. For the credential fields it always exits here,
        ' whether or not the credentials form was opened.
        If userTextBox.Text = "" Then

            MsgBox("You haven't entered your email user name to send the email." & vbCr & "This will be the user name associated with your email account." _
                   , MsgBoxStyle.OkOnly)
            For Each frm As Object In Application.OpenForms
                ' A form's ToString includes its type name, which is what Contains matches. The
                ' Boolean is turned into "True" or "False" and compared back with True.
                If (frm.ToString.Contains("Cradentials").ToString = True) Then frmcredentls = 1
            Next
            If frmcredentls = 0 Then lodecradentials()
            Exit Sub
        End If


        ' The password box and its label are revealed so the user can see where to type.
        If passwordTextBox.Text = "" Then
            MsgBox("You haven't entered your email password to send the email." & vbCr & "This will be the password associated with your email account." _
                   , MsgBoxStyle.OkOnly)
            passwordTextBox.Visible = True
            psswrdLabel.Visible = True
            For Each frm As Object In Application.OpenForms
                If (frm.ToString.Contains("Cradentials").ToString = True) Then frmcredentls = 1
            Next
            If frmcredentls = 0 Then lodecradentials()
            Exit Sub
        End If

        If srvrhostTextBox.Text = "" Then
            MsgBox("You haven't entered your email smtp server host to send the email." & vbCr & "This will be the outbound email server associated with your email account." _
                   , MsgBoxStyle.OkOnly)
            For Each frm As Object In Application.OpenForms
                If (frm.ToString.Contains("Cradentials").ToString = True) Then frmcredentls = 1
            Next
            If frmcredentls = 0 Then lodecradentials()
            Exit Sub
        End If

        If sndrTextBox.Text = "" Then
            MsgBox("You haven't entered your email address to send the email." & vbCr & "Go to settings and set the sender email to your email address." _
                   , MsgBoxStyle.OkOnly)
            For Each frm As Object In Application.OpenForms
                If (frm.ToString.Contains("Cradentials").ToString = True) Then frmcredentls = 1
            Next
            If frmcredentls = 0 Then lodecradentials()
            Exit Sub
        End If

        If RecipientTextBox.Text = "" Then
            MsgBox("You haven't entered the Recipient email address!", MsgBoxStyle.Exclamation)
            For Each frm As Object In Application.OpenForms
                If (frm.ToString.Contains("Cradentials").ToString = True) Then frmcredentls = 1
            Next
            Exit Sub
        End If

        If SubjectTextBox.Text = "" Then
            MsgBox("You haven't entered the subject for this email!", MsgBoxStyle.Exclamation)
            For Each frm As Object In Application.OpenForms
                If (frm.ToString.Contains("Cradentials").ToString = True) Then frmcredentls = 1
            Next
            Exit Sub
        End If

        'Conditions upon which to terminate the send routine and display a message to the user
        If encryptdCheckBox.CheckState = CheckState.Checked And RichTextBox1.Text = "" Then
            MsgBox("Message body must contain some text!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        If encryptdCheckBox.CheckState = CheckState.Unchecked And RichTextBox1.Text = "" Then
            MsgBox("Message body must contain some text!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        fntn = RichTextBox1.Font.FontFamily.Name.ToString
        ' This only warns. The send goes ahead with the text as it is.
        If RichTextBox1.Font.FontFamily.Name.ToString <> "Microsoft Sans Serif" And encryptdCheckBox.CheckState = CheckState.Checked Then MsgBox("Uncheck checkbox to send plain text first.")

        Dim smtp As New SmtpClient
        Dim objMessage As New MailMessage
        Try
            smtp.UseDefaultCredentials = False
            ' User name, password, host and sender are trimmed. The recipient and subject are used
            ' as typed.
            smtp.Credentials = New Net.NetworkCredential(Trim$(userTextBox.Text.ToString), Trim$(passwordTextBox.Text.ToString))

            smtp.Port = 587

            smtp.EnableSsl = True
            smtp.Host = Trim$(srvrhostTextBox.Text.ToString)
            objMessage = New MailMessage
            objMessage.From = New MailAddress(Trim$(sndrTextBox.Text.ToString))
            ' To.Add accepts several comma-separated addresses. A malformed one throws and is
            ' reported by the Catch below.
            objMessage.To.Add(RecipientTextBox.Text.ToString)
            objMessage.Subject = SubjectTextBox.Text.ToString
            objMessage.IsBodyHtml = False

            'Add text body
            If encryptdCheckBox.CheckState = CheckState.Checked And RichTextBox1.Text <> "" Then
                objMessage.Body = RichTextBox1.Text.ToString
            End If
            If encryptdCheckBox.CheckState = CheckState.Unchecked And RichTextBox1.Text <> "" Then
                objMessage.Body = RichTextBox1.Text.ToString
            End If

            'Add any attachments to the email
            If attachTextBox1.Text <> "" Then
                ' Attachment opens the file when it is constructed. A missing or locked path
                ' throws before anything is sent.
                objMessage.Attachments.Add(New Attachment(attachTextBox1.Text))
            End If
            If attachTextBox2.Text <> "" Then
                objMessage.Attachments.Add(New Attachment(attachTextBox2.Text))
            End If
            If attachTextBox3.Text <> "" Then
                objMessage.Attachments.Add(New Attachment(attachTextBox3.Text))
            End If
            If attachTextBox4.Text <> "" Then
                objMessage.Attachments.Add(New Attachment(attachTextBox4.Text))
            End If
            If attachTextBox5.Text <> "" Then
                objMessage.Attachments.Add(New Attachment(attachTextBox5.Text))
            End If

            'Send email
            smtp.Send(objMessage)

        Catch ex As Exception
            ' Exit Sub inside Catch still runs Finally, and it skips the "Mail Sent" message.
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            'Release the attachment files and the connection
            objMessage.Attachments.Dispose()
            ' Disposing the attachment collection closes the file handles the Attachment objects
            ' opened.
            smtp.Dispose()
        End Try

        Application.DoEvents()
        ' This is reached only when Send returned without throwing.
        MsgBox("Mail Sent to:" & vbCr & RecipientTextBox.Text.ToString)

    End Sub

    'Compute hash capacity for string given
    Private Function ComputeHash(ByVal valuetoHash As String, ByVal neededBytes As Integer) As Byte()
        ' SHA-1 always yields 20 bytes. ReDim Preserve then trims them to neededBytes or pads with
        ' zero bytes. For example, a 192-bit Triple DES key needs 24 bytes, so it gets the 20 hash
        ' bytes plus 4 zeros, while a 64-bit block needs 8 bytes, so the IV is the first 8 hash
        ' bytes.
        Dim sha1Calculator As New SHA1CryptoServiceProvider
        Dim hashvalue As Byte()
        Dim bytepass As Byte()

        'Get bytes of value to be hashed
        bytepass = System.Text.Encoding.Unicode.GetBytes(valuetoHash)
        'Compute sha1 hash
        hashvalue = sha1Calculator.ComputeHash(bytepass)


        'Copy usable values to return array
        ReDim Preserve hashvalue(neededBytes - 1)

        'Return the requested hash value
        Return hashvalue

    End Function

    'First level encryption
    Private Sub encryptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles encryptButton.Click

        'If empty string entered as text then exit sub
        If RichTextBox1.Text = "" Then
            ' Empty text is refused before anything is saved.
            MsgBox("Enter some text first!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Add encryption font
        RichTextBox1.SelectAll()
        ' The whole box is switched to a symbol font at 8.25 points. SaveFile with PlainText
        ' writes only the characters, so the font is not stored in Safe.txt.
        RichTextBox1.SelectionFont = New Font("Wingdings 2", 8.25)

        ' This message appears before the file is written, so it shows even when the save fails.
        MsgBox("First encryption completed!")
        'Save to text file
        Try
            Dim file As String = "/Program Files/Email Double Encrypter/Files/Safe.txt"
            If (wnvrsn.Text = "64") Then
                file = "/Program Files (x86)/Email Double Encrypter/Files/Safe.txt"
            End If
            ' SaveFile overwrites Safe.txt each time.
            RichTextBox1.SaveFile(file.ToString, RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            ' On a failed save the font is restored and the method ends, so no Base64 step runs.
            ' When wnvrsn is neither value, neither branch matches, and the method goes on to the
            ' checks below, which also match nothing.
            If (wnvrsn.Text = "32") Then
                MsgBox("Permissions to allow access to:" & vbCr & "/Program Files/Email Double Encrypter/Files/" & vbCr & "has still not been enabled for logged on user.")
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
                Err.Clear()
                Exit Sub
            ElseIf (wnvrsn.Text = "64") Then
                MsgBox("Permissions to allow access to:" & vbCr & "/Program Files (x86)/Email Double Encrypter/Files/" & vbCr & "has still not been enabled for logged on user.")
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
                Err.Clear()
                Exit Sub
            End If
        End Try


        'Second encryption and save to file
        If wnvrsn.Text = "32" Then
            ' Source and destination are the same file. EncodeFile reads it fully and closes it
            ' before rewriting it as Base64, and the box then shows that Base64 text.
            EncodeFile("/Program Files/Email Double Encrypter/Files/Safe.txt", "/Program Files/Email Double Encrypter/Files/Safe.txt")
            MsgBox("Second encryption completed!", MsgBoxStyle.Exclamation)
            Application.DoEvents()
        End If

        If wnvrsn.Text = "64" Then
            EncodeFile("/Program Files (x86)/Email Double Encrypter/Files/Safe.txt", "/Program Files (x86)/Email Double Encrypter/Files/Safe.txt")
            MsgBox("Second encryption completed!", MsgBoxStyle.Exclamation)
            Application.DoEvents()
        End If

    End Sub


    ''' <summary>
    ''' Used when no key is given, so es keeps whatever key and IV the provider itself has.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
    End Sub
    ''' <summary>
    ''' The key becomes the first 24 bytes of the key string's SHA-1 result padded as ComputeHash
    ''' shows. The IV comes from hashing an empty string.
    ''' </summary>
    Public Sub New(ByVal key As String)
        Me.InitializeComponent()

        ' Compute the key from the supplied value and convert to a byte array.
        es.Key = ComputeHash(key, (es.KeySize \ 8))
        ' Vector used for Encryption
        es.IV = ComputeHash("", (es.BlockSize \ 8))
        ' Shows the key size in bits, which for Triple DES is 192 unless it has been changed.
        MsgBox(es.KeySize.ToString)

    End Sub

    'Encrypt code entering byte character values
    Public Sub EncodeFile(ByVal srcFile As String, ByVal destfile As String)

        ' The whole file is read into one array sized to its length. An empty file gives an empty
        ' array, which encodes to an empty string.
        Dim fs As New IO.FileStream(srcFile, IO.FileMode.Open)
        Dim data(fs.Length - 1) As Byte
        fs.Read(data, 0, fs.Length)
        fs.Close()
        ' Each 3 input bytes become 4 Base64 characters. For example, a 10-byte file gives 16
        ' characters, including padding.
        Dim str As String = Convert.ToBase64String(data)
        ' False means truncate, not append. Writing over srcFile is possible because its stream
        ' was closed above.
        Dim sw As New IO.StreamWriter(destfile, False)
        sw.Write(str)
        ' The box shows the same Base64 text that was written to the file.
        RichTextBox1.Text = ""
        RichTextBox1.Text = str
        sw.Close()
    End Sub

    'Decypt from byte character values to plain text
    Public Sub DecodeFile(ByVal srcFile As String, ByVal destFile As String)
        ' This reverses EncodeFile. Text that is not valid Base64 throws FormatException before
        ' the destination file is touched.
        Dim srstr As New IO.StreamReader(srcFile)
        Dim str As String = srstr.ReadToEnd
        srstr.Close()
        Dim myout As Byte() = Convert.FromBase64String(str)
        ' The destination is deleted and recreated so no bytes from a longer earlier file remain.
        ' When srcFile and destFile are the same, the file was already read fully above.
        If IO.File.Exists(destFile) Then IO.File.Delete(destFile)
        Dim fsout As New IO.FileStream(destFile, IO.FileMode.Create)
        fsout.Write(myout, 0, myout.Length)
        fsout.Close()
    End Sub

    ''' <summary>
    ''' Expects Base64 of Triple DES output made with the same Key and IV as es. The result is read
    ''' as UTF-16 and written to the password box.
    ''' </summary>
    Public Sub DecryptpasswrdData(ByVal encryptedtext As String)
        ' convert from string to byte array
        Dim encryptedtextbytes() As Byte = Convert.FromBase64String(encryptedtext)
        Dim ms As New MemoryStream
        Dim decStream As New CryptoStream(ms, es.CreateDecryptor, CryptoStreamMode.Write)
        ' write the original binary data to the decryption stream
        decStream.Write(encryptedtextbytes, 0, encryptedtextbytes.Length)
        ' FlushFinalBlock processes the last block and strips its padding. A wrong key or damaged
        ' data throws CryptographicException here, and this method does not catch it.
        decStream.FlushFinalBlock()
        ' convert from byte array to string
        passwordTextBox.Text = Encoding.Unicode.GetString(ms.ToArray)
    End Sub

    'Second level decryption
    Private Sub DeecryptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeecryptButton.Click

        'If empty string entered as text then exit sub
        If RichTextBox1.Text = "" Then
            MsgBox("Enter some text first!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The box text only has to be non-empty. What gets decoded is Safe.txt on disk, not the
        ' box, and the decoded text then replaces the box contents.
        Try
            'Decrypt file and revert back to encrypted text
            If wnvrsn.Text = "32" Then
                DecodeFile("/Program Files/Email Double Encrypter/Files/Safe.txt", "/Program Files/Email Double Encrypter/Files/Safe.txt")
                Application.DoEvents()

                'Display decrypted message in message field
                RichTextBox1.Text = ""
                ' The decoded bytes are loaded as plain text, and the whole box goes back to the
                ' regular font at 8.25 points.
                RichTextBox1.LoadFile("/Program Files/Email Double Encrypter/Files/Safe.txt", RichTextBoxStreamType.PlainText)
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
            End If
            'Decrypt file and revert back to encrypted text
            If wnvrsn.Text = "64" Then
                DecodeFile("/Program Files (x86)/Email Double Encrypter/Files/Safe.txt", "/Program Files (x86)/Email Double Encrypter/Files/Safe.txt")
                Application.DoEvents()

                'Display decrypted message in message field
                RichTextBox1.Text = ""
                RichTextBox1.LoadFile("/Program Files (x86)/Email Double Encrypter/Files/Safe.txt", RichTextBoxStreamType.PlainText)
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
            End If
        Catch ex As Exception
            ' Any failure lands here, including a missing file or text that is not Base64.
            MsgBox("Not encrypted text!", MsgBoxStyle.Exclamation)
            Err.Clear()
        End Try

    End Sub

    Private Sub copyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clipboard.SetText throws when given an empty string, so this needs some selected text.
        Clipboard.SetText(RichTextBox1.SelectedText)
    End Sub
    Private Sub clrButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RichTextBox1.Text = ""
    End Sub
    Private Sub pasteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The pasted text replaces the whole box rather than inserting at the caret.
        RichTextBox1.Text = Clipboard.GetText(TextDataFormat.Text)
    End Sub

    Private Sub daleteMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles daleteMenu.Click
        RichTextBox1.Text = ""

    End Sub

    Private Sub copyencryptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Clipboard.SetText(RichTextBox1.Text)

    End Sub

    Private Sub copeencryptMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copeencryptMenuItem.Click
        ' Copying the whole text is limited to registered users, that is, when paidbox is checked.
        If paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Clipboard.SetText(RichTextBox1.Text)

    End Sub

    Private Sub deselectMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem1.Click

        ' Unlike the send paths, this opens a new credentials form without checking whether one is
        ' already open.
        Dim settings As New Cradentials
        settings.Show()

    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The dialog starts in the Files folder that matches wnvrsn. FileName is cleared so the
        ' last pick is not offered again.
        OpenFileDialog1.InitialDirectory = "/Program Files/Email Double Encrypter/Files"
        If (wnvrsn.Text = "64") Then OpenFileDialog1.InitialDirectory = "/Program Files (x86)/Email Double Encrypter/Files"
        OpenFileDialog1.FileName = ""

        'Check for at most five attachments allowed.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The pick goes into the first empty attachment box. When all five are full, it is
            ' dropped without a message.
            If (attachTextBox1.Text = "") Then
                attachTextBox1.Text = OpenFileDialog1.FileName
                attachTextBox1.Visible = True
            ElseIf (attachTextBox2.Text = "") Then
                attachTextBox2.Text = OpenFileDialog1.FileName
                attachTextBox2.Visible = True
            ElseIf (attachTextBox3.Text = "") Then
                attachTextBox3.Text = OpenFileDialog1.FileName
                attachTextBox3.Visible = True
            ElseIf (attachTextBox4.Text = "") Then
                attachTextBox4.Text = OpenFileDialog1.FileName
                attachTextBox4.Visible = True
            ElseIf (attachTextBox5.Text = "") Then
                attachTextBox5.Text = OpenFileDialog1.FileName
                attachTextBox5.Visible = True
            End If
        End If
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        attchToolTip.Show("Attach files", Me)
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        attchToolTip.Hide(Me)
    End Sub

    Private Sub saveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub SaveToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToFileToolStripMenuItem.Click
        If paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Registered users get the same behaviour as clicking svasMenuItem directly.
        svasMenuItem.PerformClick()

    End Sub

    Private Sub PasteMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteMenuItem3.Click
        RichTextBox1.Text = Clipboard.GetText(TextDataFormat.Text)
    End Sub

    Private Sub removeattachmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctrl As Object
        ' Only the focused attachment box is cleared and hidden, and the method ends at the first
        ' match. If none has focus, nothing changes.
        For Each ctrl In Me.Controls

            If attachTextBox1.Focused = True Then
                attachTextBox1.Text = ""
                attachTextBox1.Visible = False
                Exit Sub
            ElseIf attachTextBox2.Focused = True Then
                attachTextBox2.Text = ""
                attachTextBox2.Visible = False
                Exit Sub
            ElseIf attachTextBox3.Focused = True Then
                attachTextBox3.Text = ""
                attachTextBox3.Visible = False
                Exit Sub
            ElseIf attachTextBox4.Focused = True Then
                attachTextBox4.Text = ""
                attachTextBox4.Visible = False
                Exit Sub
            ElseIf attachTextBox5.Focused = True Then
                attachTextBox5.Text = ""
                attachTextBox5.Visible = False
                Exit Sub
            End If

        Next
    End Sub

    Private Sub SendToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToolStripMenuItem.Click
        ' Goes through sendButton's click handler, so every check in sendButton_Click applies.
        sendButton.PerformClick()

    End Sub

    Private Sub DeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DeecryptButton.PerformClick()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new About form is shown modeless on every click.
        Dim sl As New AboutBox1
        sl.Show()
    End Sub
End Class
