''' <summary>
''' Exercises sending mail from the main window against a mailbox directory named by the MAILBOX
''' environment variable. Each test fills the compose fields on the UI thread, clicks a send
''' control, answers the message boxes that appear, then reads the mail files added since a count it
''' took beforehand. Scheduled sending is checked in two ways: through the folders written under
''' Delivery, and through the timer that later sends them. All tests share one running program, so
''' each test clears what it changed, such as the attachment box and the password.
''' </summary>
<Collection("Program")>
Public Class MailTests
    ''' <summary>
    ''' The constructor rewrites this file before every test, so its contents are known when the
    ''' mail's encoded attachment is compared.
    ''' </summary>
    Private ReadOnly report As String = Install & "Files/report.txt"

    Public Sub New()
        File.WriteAllText(report, "attached report")
    End Sub

    Private Shared Function Mailbox() As String()
        ' Sorting by file name gives a stable order, so the tests' Skip(before) treats files
        ' beyond an earlier count as the newly delivered ones.
        Return Directory.GetFiles(Environment.GetEnvironmentVariable("MAILBOX")).OrderBy(Function(f) f).Select(AddressOf File.ReadAllText).ToArray()
    End Function

    ' The attachment travels base64-encoded.
    Private Shared Sub AssertCarriesReport(ByVal mail As String)
        Assert.Contains("report.txt", mail)
        ' The constructor's exact text is encoded the same way, so a match shows the file body was
        ' attached, not only its name.
        Assert.Contains(Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes("attached report")), mail)
    End Sub

    <Fact>
    Public Sub SendDeliversTheMessageAndStopsOnAMissingField()
        Run(Sub()
                ' The recipient is empty at first, so the first click must stop at the
                ' missing-field notice.
                Main.RecipientTextBox.Text = ""
                Main.SubjectTextBox.Text = "Quarterly"
                Main.RichTextBox1.Text = "See the report."
                Main.attachTextBox1.Text = report
            End Sub)
        Dim before As Integer = Mailbox().Length
        ' Only one OK is answered, so any further modal window, such as a success notice, would
        ' keep the click from finishing and fail the test.
        Assert.Equal({"You haven't entered the Recipient email address!"}, Answers(Sub() Main.sendButton.PerformClick(), "OK"))

        Run(Sub() Main.RecipientTextBox.Text = "friend@example.com")
        Assert.Contains("Mail Sent to:", Answers(Sub() Main.SendToolStripMenuItem.PerformClick(), "OK")(0))
        ' Single() fails if the refused attempt above also delivered, or if more than one mail
        ' arrived.
        Dim mail As String = Mailbox().Skip(before).Single()
        Assert.Contains("To: friend@example.com", mail)
        Assert.Contains("From: me@localhost", mail)
        Assert.Contains("Subject: Quarterly", mail)
        Assert.Contains("See the report.", mail)
        AssertCarriesReport(mail)
        ' The attachment is cleared so later tests sharing the program do not send the report.
        Run(Sub() Main.attachTextBox1.Text = "")
    End Sub

    <Fact>
    Public Sub ARefusedLoginShowsTheErrorAndSendsNothing()
        Run(Sub()
                ' With a wrong password the mail server refuses the login, and the program's error
                ' box names SmtpException.
                Main.passwordTextBox.Text = "wrong"
                Main.RecipientTextBox.Text = "friend@example.com"
                Main.SubjectTextBox.Text = "Not sent"
                Main.RichTextBox1.Text = "Never arrives."
            End Sub)
        Dim before As Integer = Mailbox().Length
        Try
            Assert.Contains("SmtpException", Answers(Sub() Main.sendButton.PerformClick(), "OK")(0))
        Finally
            ' The password is restored in Finally so a failed assertion still leaves the fixture's
            ' password for later tests.
            Run(Sub() Main.passwordTextBox.Text = "secret")
        End Try
        ' An unchanged count shows the refused login delivered nothing.
        Assert.Equal(before, Mailbox().Length)
    End Sub

    <Fact>
    Public Sub SendByDateWritesTheMessageFolder()
        ' Two days ahead is in the future at any time of day and differs from the fixture's
        ' tomorrow folder.
        Dim day As String = Date.Today.AddDays(2).ToShortDateString
        Run(Sub()
                Main.msgssndateTextBox.Text = day
                ' "Time:" is the combo's placeholder text, not an item from its list, so
                ' scheduling is refused until a time is selected.
                Main.ComboBox1.Text = "Time:"
                Main.RecipientTextBox.Text = "later@example.com"
                Main.SubjectTextBox.Text = "Later"
                Main.RichTextBox1.Text = "First line" & vbLf & "Second line"
                Main.attachTextBox1.Text = report
            End Sub)
        Assert.Equal({"You must select the time to send."}, Answers(Sub() Main.sndbythedatMenuItem2.PerformClick(), "OK"))
        Run(Sub() Main.ComboBox1.SelectedIndex = Main.ComboBox1.Items.IndexOf("1:00:00 PM"))
        ' Once a time is selected, a past date reaches the next check.
        Run(Sub() Main.msgssndateTextBox.Text = Date.Today.AddDays(-1).ToShortDateString)
        Assert.Equal({"Must be a future date!"}, Answers(Sub() Main.sndbythedatMenuItem2.PerformClick(), "OK"))

        Run(Sub() Main.msgssndateTextBox.Text = day)
        ' "Yes" confirms scheduling; its text is not checked.
        Answers(Sub() Main.sndbythedatMenuItem2.PerformClick(), "Yes")
        ' The folder path mirrors the fixture's Schedule: slashes in the date become dashes, and
        ' the message number is read from the counter box.
        Dim folder As String = Install & "Delivery/" & day.Replace("/", "-") & "/message" & Read(Function() Main.msgcntTextBox.Text)
        Assert.Equal({"1:00:00 PM"}, File.ReadAllLines(folder & "/time.txt"))
        Assert.Equal({"later@example.com"}, File.ReadAllLines(folder & "/recipient.txt"))
        Assert.Equal({"Later"}, File.ReadAllLines(folder & "/subject.txt"))
        Assert.Equal({"First line", "Second line"}, File.ReadAllLines(folder & "/body.txt"))
        Assert.Equal({report}, File.ReadAllLines(folder & "/attach1.txt"))
        ' Only the one filled attachment box produces an attach file.
        Assert.False(File.Exists(folder & "/attach2.txt"))
        Run(Sub() Main.attachTextBox1.Text = "")
    End Sub

    <Fact>
    Public Sub AMessageDueNowIsSentWithItsAttachment()
        ' The timer checks a little over once a second, so now and then a second goes unchecked;
        ' the message is laid out for two seconds running, and at least one of them is sent.
        Dim due As DateTime = DateTime.Now.AddSeconds(3)
        ' Two folders one second apart, each named by its ticks so repeated runs never reuse a
        ' folder.
        For Each second As DateTime In {due, due.AddSeconds(1)}
            ProgramFixture.Schedule(second.ToShortDateString, "due" & second.Ticks, second.ToLongTimeString, "due@example.com", report)
        Next
        Dim before As Integer = Mailbox().Length
        ' Reloading deliveries picks up the just-written folders; a send notice must then appear
        ' once a due second is reached.
        Run(Sub() Main.loddalivries())
        Assert.Contains("Scheduled mail sent to:", Answer("OK"))
        Threading.Thread.Sleep(2500)
        ' After waiting past the second due time, a notice from the other copy may still be open,
        ' so it is answered if present to leave no window behind.
        If Showing() IsNot Nothing Then Assert.Contains("Scheduled mail sent to:", Answer("OK"))
        ' First() rather than Single(), since one or both copies may arrive.
        Dim mail As String = Mailbox().Skip(before).First()
        Assert.Contains("To: due@example.com", mail)
        Assert.Contains("Body of due", mail)
        AssertCarriesReport(mail)
    End Sub

    <Fact>
    Public Sub ScheduledMessagesKeepTheirOwnTimesAndFolders()
        ' All three list boxes are read in one UI call, so index i pairs the same message's date,
        ' time and folder.
        Dim rows = Read(Function() Enumerable.Range(0, Main.msgstosendfldrListBox.Items.Count).Select(Function(i) New With {
            .Day = Main.msgstosenddatListBox.Items(i).ToString,
            .Time = Main.msgstosendtimeListBox.Items(i).ToString,
            .Folder = Main.msgstosendfldrListBox.Items(i).ToString}).ToList())
        For Each name As String In {"message1", "message2"}
            ' Matching the folder's ending finds the fixture's two folders for tomorrow among any
            ' others.
            Dim row = rows.First(Function(r) r.Folder.EndsWith(ProgramFixture.Tomorrow.Replace("/", "-") & "/" & name))
            Assert.Equal(ProgramFixture.Tomorrow, row.Day)
            ' The fixture gave the two messages different times, so each row must show the time
            ' stored in its own folder.
            Assert.Equal(File.ReadAllLines(row.Folder & "/time.txt")(0), row.Time)
        Next
    End Sub
End Class
