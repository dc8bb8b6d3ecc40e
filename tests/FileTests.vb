Imports Ionic.Zip

''' <summary>
''' Shares the Program collection so these tests never run alongside others that drive the same
''' form.
''' </summary>
<Collection("Program")>
Public Class FileTests
    ''' <summary>
    ''' Every file these tests create or unzip is placed in the Files folder.
    ''' </summary>
    Private ReadOnly folder As String = Install & "Files/"

    ''' <summary>
    ''' Disposing the archive right away releases the zip file, so later steps can overwrite or
    ''' delete it.
    ''' </summary>
    Private Function Entries(ByVal zip As String) As String()
        Using archive As ZipFile = ZipFile.Read(zip)
            Return archive.EntryFileNames.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub ImportFileLoadsATextFile()
        ' Emptying the message first means the check below sees only the text the import loaded.
        File.WriteAllText(folder & "import.txt", "imported text")
        Type("")
        Dim started As IAsyncResult = Begin(Sub() Main.ImportFileMenuItem.PerformClick())
        Answer("Open", folder & "import.txt")
        Finish(started)
        Assert.Equal("imported text", Message())
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheMessage()
        Type("saved as")
        ' The second dialog, answered with OK, is the one that names the saved path.
        Dim said As String() = Paid(Sub() Main.SaveToFileToolStripMenuItem.PerformClick(), {"Save", folder & "saveas.txt"}, {"OK"})
        Assert.Contains(folder & "saveas.txt", said(1))
        Assert.Equal("saved as", File.ReadAllText(folder & "saveas.txt"))
    End Sub

    <Fact>
    Public Sub SaveAndZipThenUnzipAndUnzipView()
        Type("zipped text")
        ' The zip is saved beside the text file with .zip in place of .txt, and its one entry
        ' keeps the full name plainzip.txt.
        Paid(Sub() Main.savzipMenuItem2.PerformClick(), {"Save", folder & "plainzip.txt"}, {"OK"})
        Assert.Equal({"plainzip.txt"}, Entries(folder & "plainzip.zip"))
        ' A name without a three-letter extension names the zip by what stands before its dot.
        Assert.EndsWith(folder & "a.zip", Paid(Sub() Main.savzipMenuItem2.PerformClick(), {"Save", folder & "a.c"}, {"OK"})(1))
        ' The entry keeps its full name a.c, even though the zip is named a.zip.
        Assert.Equal({"a.c"}, Entries(folder & "a.zip"))

        ' Deleting the text file proves that the unzip below recreates it.
        File.Delete(folder & "plainzip.txt")
        Dim started As IAsyncResult = Begin(Sub() Main.UnzpToolStripMenuItem.PerformClick())
        Answer("Open", folder & "plainzip.zip")
        Assert.Equal("Unzip operation complete!", Answer("OK"))
        Finish(started)
        Assert.Equal("zipped text", File.ReadAllText(folder & "plainzip.txt"))

        ' Builds a zip with two entries, stored first then last.
        Using archive As New ZipFile()
            archive.AddEntry("first.txt", "first letter")
            archive.AddEntry("last.txt", "last letter")
            archive.Save(folder & "letters.zip")
        End Using
        Type("")
        started = Begin(Sub() Main.UnzlodeMenuItem.PerformClick())
        Answer("Open", folder & "letters.zip")
        Assert.Equal("Unzip operation complete!", Answer("OK"))
        Finish(started)
        Assert.Equal({"first letter", "last letter"}, {File.ReadAllText(folder & "first.txt"), File.ReadAllText(folder & "last.txt")})
        ' Unzip + View loads an extracted entry into the message, and here that is the last entry,
        ' last.txt.
        Assert.Equal("last letter", Message())
    End Sub

    <Fact>
    Public Sub ZipFileZipsAChosenFile()
        File.WriteAllText(folder & "tozip.txt", "a file")
        ' The Save dialog is answered with a file that already exists, and the zip is written
        ' beside it as tozip.zip.
        Paid(Sub() Main.ZpToolStripMenuItem.PerformClick(), {"Save", folder & "tozip.txt"}, {"OK"})
        Assert.Equal({"tozip.txt"}, Entries(folder & "tozip.zip"))

        ' The dialog refuses a file that isn't there; a name with no extension keeps its whole name.
        File.WriteAllText(folder & "ab", "no extension")
        ' The first answer names a missing file and draws a refusal, said(1); the second names ab,
        ' which has no extension.
        Dim said As String() = Paid(Sub() Main.ZpToolStripMenuItem.PerformClick(), {"Save", folder & "missing.txt"}, {"OK"}, {"Save", folder & "ab"}, {"OK"})
        Assert.Contains("does not exist", said(1))
        Assert.Equal({"ab"}, Entries(folder & "ab.zip"))
    End Sub

    <Fact>
    Public Sub ZipWithPasswordKeepsItInTheHistoryAndUnzipsWithIt()
        Type("secret text")
        ' The password prompt comes first, then Save, then the result, so the reminder is the
        ' third text, said(2).
        Dim said As String() = Paid(Sub() Main.savzippassMenuItem3.PerformClick(), {"OK", "abc"}, {"Save", folder & "locked.txt"}, {"OK"})
        Assert.Contains("Remember to save password:abc", said(2))
        ' A history line reads "File = <zip path>  Password = <password>", with two spaces before
        ' Password.
        Assert.Contains("File = " & folder & "locked.zip  Password = abc", Read(Function() Main.hstryRichTextBox.Text))
        Assert.Contains("Password = abc", File.ReadAllText(Install & "File.log"))
        ' The extension rule is the same as plain save and zip: b.c gives b.zip.
        Assert.Contains(folder & "b.zip", Paid(Sub() Main.savzippassMenuItem3.PerformClick(), {"OK", "abc"}, {"Save", folder & "b.c"}, {"OK"})(2))
        Using archive As ZipFile = ZipFile.Read(folder & "locked.zip")
            Assert.Equal(EncryptionAlgorithm.WinZipAes256, archive("locked.txt").Encryption)
            ' The entry is AES-256 encrypted, so reading it without the password throws
            ' BadPasswordException.
            Assert.Throws(Of BadPasswordException)(Sub() archive("locked.txt").Extract(New MemoryStream()))
        End Using

        File.Delete(folder & "locked.txt")
        Type("")
        ' The password is asked for before the Open dialog, so the answers are given in that
        ' order.
        Dim started As IAsyncResult = Begin(Sub() Main.unzpassMenuItem.PerformClick())
        Answer("OK", "abc")
        Answer("Open", folder & "locked.zip")
        Assert.Equal("Unzip operation complete!", Answer("OK"))
        Finish(started)
        Assert.Equal("secret text", Message())
    End Sub

    <Fact>
    Public Sub UnzipWithAWrongPasswordShowsTheError()
        ' Builds a zip locked with "right" so that the answer "nope" below fails.
        Using archive As New ZipFile()
            archive.Password = "right"
            archive.AddEntry("wrong.txt", "never shown")
            archive.Save(folder & "wrong.zip")
        End Using
        Type("")
        Dim started As IAsyncResult = Begin(Sub() Main.unzpassMenuItem.PerformClick())
        Answer("OK", "nope")
        Answer("Open", folder & "wrong.zip")
        Assert.Equal("The password did not match.", Answer("OK"))
        Finish(started)
        ' The failed unzip leaves the message empty.
        Assert.Equal("", Message())
        ' Cancelling the password prompt ends the action, and the second dialog reports it.
        Assert.Equal("Operation cancelled.", Answers(Sub() Main.unzpassMenuItem.PerformClick(), "Cancel", "OK")(1))

        ' Unzip and Unzip + View of a locked zip say why they failed, and not that they completed.
        For Each plain As ToolStripMenuItem In {Main.UnzpToolStripMenuItem, Main.UnzlodeMenuItem}
            ' Neither of these items asks for a password, so each one meets the locked zip and
            ' reports BadPassword.
            started = Begin(AddressOf plain.PerformClick)
            Answer("Open", folder & "wrong.zip")
            Assert.Contains("BadPassword", Answer("OK"))
            Finish(started)
        Next
    End Sub

    <Fact>
    Public Sub HistoryViewHideAndClear()
        ' Expects the history to already hold an entry whose password is old-secret.
        Assert.Contains("Password = old-secret", Read(Function() Main.hstryRichTextBox.Text))
        ' The history box and the message box, which the checks below expect never to be visible
        ' at once.
        Dim showing As Func(Of Boolean()) = Function() {Main.hstryRichTextBox.Visible, Main.RichTextBox1.Visible}
        ' Three pairs of menu items each show the history and then hide it; every hide brings the
        ' message box back.
        Run(Sub() Main.VueHistoryToolStripMenuItem.PerformClick())
        Assert.Equal({True, False}, Read(showing))
        Run(Sub() Main.HidhistryToolStripMenuItem.PerformClick())
        Assert.Equal({False, True}, Read(showing))
        Run(Sub() Main.ViwHstryToolStripMenuItem.PerformClick())
        Run(Sub() Main.VueMessageToolStripMenuItem.PerformClick())
        Assert.Equal({False, True}, Read(showing))
        Run(Sub() Main.ViwHstryToolStripMenuItem.PerformClick())
        Run(Sub() Main.HdHistoryToolStripMenuItem.PerformClick())
        Assert.Equal({False, True}, Read(showing))
        Run(Sub() Main.ViwHstryToolStripMenuItem.PerformClick())
        Run(Sub() Main.VwMessgeToolStripMenuItem.PerformClick())
        Assert.Equal({False, True}, Read(showing))

        ' Keeps the log so that it can be put back at the end for the other tests.
        Dim log As String = File.ReadAllText(Install & "File.log")
        ' Answering No keeps both the history and File.log.
        Assert.Contains("record of saved passwords?", Answers(Sub() Main.CleerHistoryToolStripMenuItem.PerformClick(), "No")(0))
        Assert.True(File.Exists(Install & "File.log"))
        ' Answering Yes empties the history box and deletes File.log.
        Answers(Sub() Main.ClrHistoryToolStripMenuItem.PerformClick(), "Yes")
        Assert.Equal("", Read(Function() Main.hstryRichTextBox.Text))
        Assert.False(File.Exists(Install & "File.log"))
        Assert.Equal({"Zip history is empty."}, Answers(Sub() Main.VueHistoryToolStripMenuItem.PerformClick(), "OK"))

        ' Restores the log and reloads it, then checks the second Clear item, then restores it
        ' again, leaving the history as the test found it.
        File.WriteAllText(Install & "File.log", log)
        Run(Sub() Main.lodhistory())
        Answers(Sub() Main.CleerHistoryToolStripMenuItem.PerformClick(), "Yes")
        Assert.False(File.Exists(Install & "File.log"))
        File.WriteAllText(Install & "File.log", log)
        Run(Sub() Main.lodhistory())
    End Sub
End Class
