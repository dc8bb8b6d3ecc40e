Imports Microsoft.Win32

<Collection("Program")>
Public Class SettingsTests

    Private Shared Function Stored(ByVal key As String, ByVal name As String) As Object
        Return Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\" & key).GetValue(name)
    End Function

    <Fact>
    Public Sub SaveChecksEachFieldStoresThemAndTheNextStartReadsThemBack()
        Run(Sub() Main.SettingsToolStripMenuItem1.PerformClick())
        ' The settings window is taken from the open forms, the latest one first.
        Dim settings As Cradentials = OpenForm(Of Cradentials)()
        ' Each save shows one notice, and its text names the check that stopped it.
        Dim save As Func(Of String) = Function() Answers(Sub() settings.savButton.PerformClick(), "OK")(0)
        Run(Sub()
                settings.usrTextBox.Text = ""
                settings.psswrdTextBox.Text = ""
                settings.srvrhstTextBox.Text = ""
                settings.sndrTextBox.Text = ""
            End Sub)
        ' Fields are checked in the order user, password, host, sender, so filling each in turn
        ' exposes the next message.
        Assert.Equal("No user name entered!", save())
        Run(Sub() settings.usrTextBox.Text = "tester")
        Assert.Equal("No password entered!", save())
        Run(Sub() settings.psswrdTextBox.Text = "secret")
        Assert.Equal("No server host name entered", save())
        Run(Sub() settings.srvrhstTextBox.Text = "localhost")
        Assert.Equal("No sender email address entered", save())
        Run(Sub() settings.sndrTextBox.Text = "me@localhost")
        Dim boxes As Func(Of String()) = Function() {Main.userTextBox.Text, Main.passwordTextBox.Text, Main.srvrhostTextBox.Text, Main.sndrTextBox.Text}
        ' Startup is imitated by clearing the main window's boxes and running the loaders again.
        Dim restart As Action = Sub()
                                    Main.userTextBox.Text = ""
                                    Main.passwordTextBox.Text = ""
                                    Main.srvrhostTextBox.Text = ""
                                    Main.sndrTextBox.Text = ""
                                    Main.getdefaultemail()
                                    Main.getemailusername()
                                    Main.getemailpassword()
                                    Main.getemailserverhost()
                                End Sub

        ' Unticked, the password is not kept; the next start has none and Send asks for it.
        Run(Sub() settings.CheckBox1.Checked = False)
        Assert.Equal("Settings saved!", save())
        ' Unticked, the credentials file holds a single empty line.
        Assert.Equal({""}, File.ReadAllLines(Install & "crdntl.txt"))
        Run(restart)
        Assert.Equal({"tester", "", "localhost", "me@localhost"}, Read(boxes))
        Type("")
        ' With no stored password, Send stops at the password check.
        Assert.Contains("You haven't entered your email password", Answers(Sub() Main.sendButton.PerformClick(), "OK")(0))
        ' That save left the window open, so it is fetched again and must show the reloaded
        ' values.
        settings = OpenForm(Of Cradentials)()
        Assert.Equal({"tester", "", "localhost", "me@localhost"}, Read(Function() {settings.usrTextBox.Text, settings.psswrdTextBox.Text, settings.srvrhstTextBox.Text, settings.sndrTextBox.Text}))

        Run(Sub()
                settings.CheckBox1.Checked = True
                settings.psswrdTextBox.Text = "secret"
            End Sub)
        Assert.Equal("Settings saved!", save())
        ' Saving with the box ticked closes the window.
        Assert.Null(OpenForm(Of Cradentials)())

        Assert.Equal("tester", Stored("Email User name", "User Name"))
        Assert.Equal("localhost", Stored("Email Server", "Host"))
        Assert.Equal("me@localhost", Stored("Email Sender", "Sender Email"))
        ' Ticked, the file holds one line: the encoded password.
        Assert.Equal({"c2VjcmV0"}, File.ReadAllLines(Install & "crdntl.txt"))

        Run(restart)
        ' The reload now restores all four fields, the password included.
        Assert.Equal({"tester", "secret", "localhost", "me@localhost"}, Read(boxes))
    End Sub
End Class
