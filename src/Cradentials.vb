Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text


Public Class Cradentials
    ''' <summary>
    ''' Triple DES provider whose Key and IV are assigned only by the keyed constructor; the
    ''' parameterless constructor leaves them at the provider's own values.
    ''' </summary>
    Private ObjectTripleDES As New TripleDESCryptoServiceProvider
    ''' <summary>
    ''' Turns any string into a key of exactly ByteLength bytes by hashing it with SHA1, which gives
    ''' 20 bytes, and then resizing the hash.
    ''' </summary>
    Private Function GetLegalKey(ByVal Key As String, ByVal ByteLength As Integer) As Byte()
        Dim ReturnKey() As Byte
        Dim ByteKey() As Byte
        'De SHA1 encryptie voor het opgeven van een sleutel zetten
        'omdat de sleutel niet op vaste lengte is.
        Dim ObjectSHA1 As New SHA1CryptoServiceProvider
        ' Encoding.Unicode is UTF-16, so each character adds two bytes to the hash input.
        ByteKey = System.Text.Encoding.Unicode.GetBytes(Key)
        ReturnKey = ObjectSHA1.ComputeHash(ByteKey)
        ' ReDim Preserve keeps the first ByteLength bytes: a 24-byte Triple DES key gets four zero
        ' bytes after the 20 hash bytes, while an 8-byte block keeps only the first 8 hash bytes.
        ReDim Preserve ReturnKey(ByteLength - 1)
        Return ReturnKey
    End Function
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub New(ByVal key As String)
        InitializeComponent()
        'Key en IV creren
        ObjectTripleDES.Key = GetLegalKey(key, ObjectTripleDES.KeySize \ 8)
        ObjectTripleDES.IV = GetLegalKey("", ObjectTripleDES.BlockSize \ 8)
    End Sub

    ''' <summary>
    ''' Replaces the password box text with the Base64 form of its UTF-8 bytes, so "abc" becomes
    ''' "YWJj"; a second call would encode the already encoded text again.
    ''' </summary>
    Public Sub EncryptData()

        Dim str As String = psswrdTextBox.Text
        Dim ByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(str)
        Dim CryptedString As String
        CryptedString = Convert.ToBase64String(ByteArray)

        psswrdTextBox.Text = CryptedString.ToString
    End Sub

    Public Sub saveusrname()

        Dim siteRoot1 As String = usrTextBox.Text.ToString

        Dim rkit As RegistryKey
        ' Opening with writable True returns Nothing when the key does not exist yet, so the first
        ' save creates it.
        rkit = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Email User name", True)

        If rkit Is Nothing Then
            rkit = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Email User name")
        End If
        rkit.SetValue("User Name", siteRoot1)
        rkit.Close()
        Form1.sndrTextBox.Text = sndrTextBox.Text.ToString
    End Sub

    Private Sub savButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savButton.Click
        If usrTextBox.Text = "" Then
            MsgBox("No user name entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A password is required only when CheckBox1 is checked; otherwise the box is cleared
        ' below and an empty line is written.
        If psswrdTextBox.Text = "" And CheckBox1.CheckState = Windows.Forms.CheckState.Checked Then
            MsgBox("No password entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If srvrhstTextBox.Text = "" Then
            MsgBox("No server host name entered", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If sndrTextBox.Text = "" Then
            MsgBox("No sender email address entered", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        saveusremail()
        savehostsrvr()

        If CheckBox1.CheckState = Windows.Forms.CheckState.Checked Then
            ' Form1 gets the plain password before EncryptData overwrites the box, so only the
            ' file receives the encoded text.
            Form1.passwordTextBox.Text = psswrdTextBox.Text.ToString
            EncryptData()
            System.Windows.Forms.Application.DoEvents()
        Else
            psswrdTextBox.Text = ""
        End If

        ' The leading slash makes the path relative to the current drive's root; wnvrsn, set by
        ' wndwtest on load, selects the x86 folder when it reads "64".
        Dim pth As String = "/Program Files/Email Double Encrypter/crdntl.txt"
        If wnvrsn.Text = "64" Then pth = "/Program Files (x86)/Email Double Encrypter/crdntl.txt"

        Dim sw As System.IO.StreamWriter
        ' This StreamWriter constructor replaces any existing file, so the file holds one line:
        ' the encoded password or nothing.
        sw = New System.IO.StreamWriter(pth)
        sw.WriteLine(psswrdTextBox.Text)
        sw.Close()

        saveusrname()
        MsgBox("Settings saved!", MsgBoxStyle.Exclamation)
        Close()

    End Sub
    Sub saveusremail()
        Dim siteRoot As String = sndrTextBox.Text.ToString

        Dim rkey As RegistryKey
        rkey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Email Sender", True)
        If rkey Is Nothing Then
            rkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Email Sender")
        End If

        rkey.SetValue("Sender Email", siteRoot)
        rkey.Close()

    End Sub
    Sub savehostsrvr()
        Dim rkey As RegistryKey
        Dim siteRoot As String = srvrhstTextBox.Text.ToString

        rkey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Email Server", True)
        If rkey Is Nothing Then
            rkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Email Server")
        End If
        rkey.SetValue("Host", siteRoot)
        rkey.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()

    End Sub
    Private Sub Cradentials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' wndwtest has to run before any save, because the file path in savButton_Click depends on
        ' wnvrsn.
        wndwtest()
        usrTextBox.Text = Form1.userTextBox.Text.ToString
        psswrdTextBox.Text = Form1.passwordTextBox.Text.ToString
        srvrhstTextBox.Text = Form1.srvrhostTextBox.Text.ToString
        sndrTextBox.Text = Form1.sndrTextBox.Text.ToString
    End Sub

    Sub wndwtest()
        Dim pdir As String
        pdir = Application.StartupPath.ToString
        ' Any "x86" in the startup path marks the system as 64-bit.
        If pdir.ToString.Contains("x86").ToString = True Then wnvrsn.Text = "64" Else wnvrsn.Text = "32"
    End Sub
End Class
