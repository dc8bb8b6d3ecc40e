Imports Microsoft.Win32

<Collection("Program")>
Public Class HelpTests
    ''' <summary>
    ''' The same string secure1 writes the program key under, so the reads here find what it stored.
    ''' </summary>
    Private Const KeyPath As String = "SOFTWARE\\Email Double Encrypter\\Username"

    <Fact>
    Public Sub AboutHelpContactAndOrder()
        Run(Sub() Main.AboutEmailEncrypterToolStripMenuItem.PerformClick())
        ' The About box opens and shows its title and version; OK closes it.
        Dim about As AboutBox1 = OpenForm(Of AboutBox1)()
        Assert.Equal("About Email Double Encrypter", Read(Function() about.Text))
        Assert.Equal("Version 1.0.0.0", Read(Function() about.LabelVersion.Text))
        Run(Sub() about.OKButton.PerformClick())
        Assert.Null(OpenForm(Of AboutBox1)())

        Run(Sub() Main.HelpToolStripMenuItem3.PerformClick())
        Dim help As Zhelp = OpenForm(Of Zhelp)()
        Assert.Contains("Send by date", Read(Function() help.hlpTextBox.Text))
        Run(Sub() help.Close())

        ' Contact shows the support address and also puts it in the recipient box.
        Assert.Equal({"Contact us by email at support@vendor.example"}, Answers(Sub() Main.ContactToolStripMenuItem.PerformClick(), "OK"))
        Assert.Equal("support@vendor.example", Read(Function() Main.RecipientTextBox.Text))

        ' No browser can be reached here; the order page's failure is let pass.
        Run(Sub() Main.OrderToolStripMenuItem.PerformClick())
        Assert.True(Read(Function() Main.Visible))
    End Sub

    <Fact>
    Public Sub UnlockStoresTheKeyAndTheLicenceServerRefusesIt()
        Run(Sub() Main.UnlockToolStripMenuItem.PerformClick())
        Dim unlock As secure1 = OpenForm(Of secure1)()
        Run(Sub() unlock.keyTextBox.Text = "ABC123")
        ' The unlock button stores the key and runs the lookup, which the licence server refuses.
        Assert.Equal({"User info not found!"}, Answers(Sub() unlock.unlockButton.PerformClick(), "OK"))
        Assert.Equal("ABC123", Registry.CurrentUser.OpenSubKey(KeyPath).GetValue("yy873hcvt9wq3"))
        ' localregval holds the key with ".txt" added, and paidbox stays unchecked after the
        ' refusal.
        Assert.Equal("ABC123.txt", Read(Function() Main.localregval.Text))
        Assert.False(Read(Function() Main.paidbox.Checked))
        Run(Sub() unlock.Close())
    End Sub

    <Fact>
    Public Sub AStoredKeyIsLookedUpAndRefused()
        ' Stores a key before the lookup runs, so checkforuser raises two dialogs: the time
        ' warning, then the refusal.
        Registry.CurrentUser.CreateSubKey(KeyPath).SetValue("yy873hcvt9wq3", "KEY42")
        Dim said As String() = Answers(Sub() Main.checkforuser(), "OK", "OK")
        Assert.Contains("will terminate in 10 minutes", said(0))
        Assert.Equal("User info not found!", said(1))
        Assert.Equal("KEY42.txt", Read(Function() Main.localregval.Text))
        Assert.False(Read(Function() Main.paidbox.Checked))
    End Sub

    <Fact>
    Public Sub TheTimerLoadsTheAddressListFromTheVendor()
        Dim items As String() = Read(Function() Main.ListBox1.Items.Cast(Of String)().ToArray())
        Assert.Equal({"127.0.0.1", "::1"}, items.OrderBy(Function(i) i, StringComparer.Ordinal))
    End Sub
End Class
