Imports System.Drawing

<Collection("Program")>
Public Class MessageTests

    <Fact>
    Public Sub EncryptAndDecryptRoundTripThroughSafeTxt()
        ' Empty text must be refused before anything is encrypted.
        Type("")
        Assert.Equal({"Enter some text first!"}, Answers(Sub() Main.encryptButton.PerformClick(), "OK"))

        Type("hello")
        ' The menu's double encryption raises two notices, one for each pass, and both are
        ' answered OK.
        Assert.Equal({"First encryption completed!", "Second encryption completed!"}, Answers(Sub() Main.ncrypToolStripMenuItem2.PerformClick(), "OK", "OK"))
        Assert.Equal("aGVsbG8=", Message())
        ' The result is also written to Safe.txt, which the decrypt steps below read.
        Assert.Equal("aGVsbG8=", File.ReadAllText(Install & "Files/Safe.txt"))
        ' Run is used rather than Answers because decrypting shows no window.
        Run(Sub() Main.DeecryptButton.PerformClick())
        Assert.Equal("hello", Message())

        ' The Message menu's Encrypt must give the same output as the toolbar menu item.
        Answers(Sub() Main.EncypMenuItem.PerformClick(), "OK", "OK")
        Assert.Equal("aGVsbG8=", Message())
        Run(Sub() Main.dcryptToolStripMenuItem2.PerformClick())
        Assert.Equal("hello", Message())
        ' Message > Decrypt refuses text in the plain font.
        Assert.Equal({"Text is readable!"}, Answers(Sub() Main.decrpMenuItem.PerformClick(), "OK"))

        ' Encrypted text keeps the symbol font on Windows; Mono's RichTextBox drops it when the text
        ' is set, so the test sets it again. Message > Decrypt then decodes Safe.txt.
        Dim symbols As Action = Sub()
                                    ' Selecting everything makes the font change cover the whole
                                    ' encrypted text.
                                    Main.RichTextBox1.SelectAll()
                                    Main.RichTextBox1.SelectionFont = New Font("Wingdings 2", 8.25)
                                End Sub
        ' Encrypting again writes Safe.txt anew before the symbol font is applied.
        Answers(Sub() Main.EncypMenuItem.PerformClick(), "OK", "OK")
        Run(symbols)
        Run(Sub() Main.decrpMenuItem.PerformClick())
        Assert.Equal("hello", Message())
        Run(symbols)
        ' The text is now plain again but shown in the symbol font, and decrypting it a second
        ' time is reported as not encrypted.
        Assert.Equal({"Not encrypted text!"}, Answers(Sub() Main.decrpMenuItem.PerformClick(), "OK"))
    End Sub

    <Fact>
    Public Sub DecryptOfTextThatIsNotBase64SaysSo()
        ' Safe.txt is overwritten with text that is not valid base64, so decoding fails and the
        ' notice appears.
        File.WriteAllText(Install & "Files/Safe.txt", "not base64!")
        Type("anything")
        Assert.Equal({"Not encrypted text!"}, Answers(Sub() Main.DeecryptButton.PerformClick(), "OK"))
    End Sub

    <Fact>
    Public Sub SpeakItWritesTheSentenceToAWav()
        Type("")
        Assert.Equal({"Enter some text to read first!"}, Answers(Sub() Main.SpekeToolStripMenuItem.PerformClick(), "OK"))

        ' Deleting the old WAV ensures the file read below comes from this click.
        File.Delete(SpeechLib.SpVoice.WavFile)
        Type("This sentence is read aloud.")
        Run(Sub() Main.SpekeToolStripMenuItem.PerformClick())
        Dim wav As Byte() = File.ReadAllBytes(SpeechLib.SpVoice.WavFile)
        ' Every RIFF-based WAV file starts with these four ASCII bytes.
        Assert.Equal("RIFF", System.Text.Encoding.ASCII.GetString(wav, 0, 4))
        ' More than 20000 bytes rules out a header-only or near-empty recording.
        Assert.True(wav.Length > 20000, "a sentence of speech, not " & wav.Length & " bytes")
    End Sub

    <Fact>
    Public Sub CopyIsPaidPasteAndDeleteAreNot()
        Type("copied text")
        ' Paid first checks that the unpaid program refuses Copy, then runs it with the paid box
        ' ticked; Copy opens no window, so no steps are passed.
        Paid(Sub() Main.copeencryptMenuItem.PerformClick())
        ' Delete empties the box, so the pasted text can only come from the earlier copy.
        Run(Sub() Main.daleteMenu.PerformClick())
        Assert.Equal("", Message())
        Run(Sub() Main.PasteMenuItem3.PerformClick())
        Assert.Equal("copied text", Message())
    End Sub

    <Fact>
    Public Sub FormattingLabelsAndPickersChangeTheText()
        Type("format me")
        ' This reads the style of the current selection, so SelectAll must run before it.
        Dim style As Func(Of FontStyle) = Function() Main.RichTextBox1.SelectionFont.Style
        Run(Sub() Main.RichTextBox1.SelectAll())
        ' Text set here starts out bold, so clicking the Bold label switches it off.
        Assert.Equal(FontStyle.Bold, Read(style))
        Run(Sub() ClickOn(Main.BoldLabel))
        Assert.Equal(FontStyle.Regular, Read(style))
        Run(Sub() ClickOn(Main.ItlicLabel))
        Assert.Equal(FontStyle.Italic, Read(style))
        Run(Sub() ClickOn(Main.UdrlineLabel))
        ' Underline is added to italic rather than replacing it.
        Assert.Equal(FontStyle.Italic Or FontStyle.Underline, Read(style))
        Run(Sub() ClickOn(Main.planeLabel))
        ' The plain label clears every style at once.
        Assert.Equal(FontStyle.Regular, Read(style))

        ' The colour dialogs start on black; the font dialog on the default regular font.
        Run(Sub() ClickOn(Main.BoldLabel))
        ' Answering the font dialog with OK applies its default regular font, which undoes the
        ' bold just set.
        Answers(Sub() ClickOn(Main.fnttPictureBox), "OK")
        Assert.Equal(FontStyle.Regular, Read(style))
        Answers(Sub() ClickOn(Main.txtcolrPictureBox), "OK")
        Assert.Equal(Color.Black.ToArgb, Read(Function() Main.RichTextBox1.SelectionColor.ToArgb))
        ' This picture sets the whole box's background, not the selection's colour.
        Answers(Sub() ClickOn(Main.PictureBox2), "OK")
        Assert.Equal(Color.Black.ToArgb, Read(Function() Main.RichTextBox1.BackColor.ToArgb))
        ' A non-black background is restored for the tests that follow.
        Run(Sub() Main.RichTextBox1.BackColor = Color.DeepSkyBlue)
    End Sub

    <Fact>
    Public Sub ShowAndHidePassword()
        Run(Sub() Main.shwpasswrdToolStripMenuItem.PerformClick())
        ' And requires both controls to be shown; the Or below requires both to be hidden.
        Assert.True(Read(Function() Main.passwordTextBox.Visible And Main.psswrdLabel.Visible))
        Run(Sub() Main.HdPasswordToolStripMenuItem.PerformClick())
        Assert.False(Read(Function() Main.passwordTextBox.Visible Or Main.psswrdLabel.Visible))
    End Sub

    <Fact>
    Public Sub AttachUpToFiveFilesRemoveOneAndStartANewMessage()
        ' Six files, one more than the five attachment boxes.
        Dim files As String() = Enumerable.Range(1, 6).Select(Function(n) Install & "Files/attach" & n & ".txt").ToArray()
        For Each name As String In files
            File.WriteAllText(name, name)
        Next
        Dim boxes As Func(Of String()) = Function() {Main.attachTextBox1.Text, Main.attachTextBox2.Text, Main.attachTextBox3.Text, Main.attachTextBox4.Text, Main.attachTextBox5.Text}
        ' Declining a new message leads to a second window saying it was cancelled.
        Assert.Equal("Operation cancelled", Answers(Sub() Main.nwmsgeButton.PerformClick(), "No", "OK")(1))

        ' While unpaid, both the menu item and the picture refuse to attach.
        Assert.Equal({Refused}, Answers(Sub() Main.atchfileToolStripMenuItem2.PerformClick(), "OK"))
        Assert.Equal({Refused}, Answers(Sub() ClickOn(Main.PictureBox1), "OK"))
        Dim started As IAsyncResult
        ' This menu item is not refused while unpaid; each click opens a file dialog that is
        ' answered by typing the path and clicking Open.
        For Each name As String In files.Take(3)
            started = Begin(Sub() Main.atchfleMenuItem.PerformClick())
            Answer("Open", name)
            Finish(started)
        Next
        Try
            Run(Sub() Main.paidbox.Checked = True)
            started = Begin(Sub() Main.atchfileToolStripMenuItem2.PerformClick())
            Answer("Open", files(3))
            Finish(started)
            ' Skip(4) leaves two files; the sixth finds all five boxes full and appears in none of
            ' them.
            For Each name As String In files.Skip(4)
                started = Begin(Sub() ClickOn(Main.PictureBox1))
                Answer("Open", name)
                Finish(started)
            Next
        Finally
            ' Unticked in Finally so later tests start unpaid even if an attach step fails.
            Run(Sub() Main.paidbox.Checked = False)
        End Try
        Assert.Equal(files.Take(5).ToArray(), Read(boxes))
        ' The fifth box is shown once it has been filled.
        Assert.True(Read(Function() Main.attachTextBox5.Visible))

        Run(Sub()
                ' Focus decides which box Remove clears; only the second is emptied and the rest
                ' keep their places.
                Main.attachTextBox2.Focus()
                Main.RemoveToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Equal({files(0), "", files(2), files(3), files(4)}, Read(boxes))

        Run(Sub()
                Main.RecipientTextBox.Text = "someone@example.com"
                Main.SubjectTextBox.Text = "Subject"
                Main.RichTextBox1.Text = "Body"
            End Sub)
        ' With fields filled in, New message asks before deleting, and Yes clears every field and
        ' box.
        Assert.Contains("Delete all message text", Answers(Sub() Main.nwmsgeButton.PerformClick(), "Yes")(0))
        Assert.Equal({"", "", "", "", ""}, Read(boxes))
        Assert.Equal("", Read(Function() Main.RecipientTextBox.Text & Main.SubjectTextBox.Text & Main.RichTextBox1.Text))
    End Sub

    <Fact>
    Public Sub ExitAsksFirst()
        ' Declining the exit prompt must leave the window open.
        Assert.Equal({"Do you want to exit now?"}, Answers(Sub() Main.ExitToolStripMenuItem.PerformClick(), "No"))
        Assert.True(Read(Function() Main.Visible))
    End Sub
End Class
