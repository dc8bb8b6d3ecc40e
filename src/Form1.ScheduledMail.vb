' Schedules plain-text emails for a chosen day and time and sends them once the clock reaches that
' moment. Scheduling writes each message as a folder of small text files under a Delivery folder,
' with one subfolder per date and one "messageN" folder per message, numbered by the counter in
' msgcntTextBox. A timer steps SndTime between 0 and 1. Each time it becomes 1, the due check
' compares the current time string with entries of three parallel list boxes (date, time, folder).
' A match is copied into the second set of controls ending in "a", and sendscheduledmail then
' sends it over SMTP using the account fields on the form. The remaining handlers edit the message
' being composed: resetting the font, setting the background colour, clearing fields and showing
' or hiding the password.
Imports System
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.IO.Compression
Imports System.Runtime.InteropServices.Marshal
Imports SpeechLib
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public NotInheritable Class Simple3Des


    End Class


    ''' <summary>
    ''' Resets the selected text to a regular font of the same family and size. Style names are
    ''' compared as FontStyle.ToString prints combined flags, joined by ", " in the order Bold,
    ''' Italic, Underline, Strikeout. Each listed combination becomes Regular. Combinations not
    ''' listed, such as "Underline, Strikeout" or all four styles together, reach the Else branch
    ''' and keep their style.
    ''' </summary>
    Private Sub planeLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles planeLabel.Click

        ' SelectionFont is Nothing when the selection spans more than one font, and then nothing
        ' changes.
        If RichTextBox1.SelectionFont IsNot Nothing Then
            If RichTextBox1.SelectionFont.Style.ToString = "Bold" Then

                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Underline, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Regular" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            Else
                Application.DoEvents()
            End If
        End If

    End Sub


    Private Sub PawsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PawsToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Shows "click", then walks the installed speech voices, makes any voice whose description
    ''' contains "Zira" the current voice and pauses it; nothing is spoken here.
    ''' </summary>
    Private Sub spch(ByVal sender As Object, ByVal e As System.EventArgs)

        MsgBox("click")

        Dim dynamicVoice As New SpeechLib.SpVoice

        Dim voiceToken As SpeechLib.SpObjectToken

        For Each voiceToken In dynamicVoice.GetVoices
            If voiceToken.GetDescription.ToString.Contains("Zira") Then
                dynamicVoice.Voice = voiceToken
                dynamicVoice.Pause()
            End If
        Next

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox2.Click
        Dim d As New ColorDialog

        ' Cancelling the dialog leaves the background as it was.
        If d.ShowDialog = DialogResult.OK Then
            Me.RichTextBox1.BackColor = d.Color
        End If
    End Sub

    Private Sub ShowPasswordToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles shwpasswrdToolStripMenuItem.Click
        ' Shows the password box and its label; HidePasswordToolStripMenuItem_Click hides both
        ' again.
        passwordTextBox.Visible = True
        psswrdLabel.Visible = True
    End Sub

    Private Sub HidePasswordToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HdPasswordToolStripMenuItem.Click
        passwordTextBox.Visible = False
        psswrdLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Checks the account fields in order (user name, password, SMTP host, sender address) and
    ''' stops at the first empty one. It then calls lodecradentials unless an open form already
    ''' matches "Cradentials". Each of these branches ends without scheduling, so the user has to
    ''' choose the menu item again after filling the fields. Only when all four are set are the date
    ''' and time checked and the message written to disk.
    ''' </summary>
    Private Sub sndbythedatMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sndbythedatMenuItem2.Click

        Dim countcrd As Integer = 0
        Dim whatcrd As Object
        Dim whatcrd2 As Object
        Dim whatcrd3 As Object
        Dim whatcrd4 As Object
        If userTextBox.Text = "" Then
            MsgBox("You haven't entered your email user name to send the email." & vbCr & "This will be the user name associated with your email account.")
            For Each whatcrd In Application.OpenForms
                ' Contains gives a Boolean, ToString turns it into "True" or "False", and the If
                ' converts that text back, so the test is just whether the form's text form
                ' contains the word. Form.ToString includes both the type name and the window
                ' caption, so either can match.
                If whatcrd.ToString.Contains("Cradentials").ToString Then

                    countcrd = 1
                End If
            Next

            If countcrd = 0 Then
                lodecradentials()
                Exit Sub
            End If
        ElseIf passwordTextBox.Text = "" Then
            MsgBox("You haven't entered your email password to send the email." & vbCr & "This will be the password associated with your email account.")
            ' The password box is made visible so the user can type into it once the prompt
            ' closes.
            passwordTextBox.Visible = True
            psswrdLabel.Visible = True
            For Each whatcrd2 In Application.OpenForms
                If whatcrd2.ToString.Contains("Cradentials").ToString Then

                    countcrd = 1
                End If
            Next

            If countcrd = 0 Then
                lodecradentials()
                Exit Sub
            End If
        ElseIf srvrhostTextBox.Text = "" Then
            MsgBox("You haven't entered your email smtp server host to send the email." & vbCr & "This will be the outbound email server associated with your email account.")
            For Each whatcrd3 In Application.OpenForms
                If whatcrd3.ToString.Contains("Cradentials").ToString Then

                    countcrd = 1
                End If
            Next

            If countcrd = 0 Then
                lodecradentials()
                Exit Sub
            End If
        ElseIf sndrTextBox.Text = "" Then
            MsgBox("You haven't entered your email address to send the email." & vbCr & "Go to settings and set the sender email to your email address.")
            For Each whatcrd4 In Application.OpenForms
                If whatcrd4.ToString.Contains("Cradentials").ToString Then

                    countcrd = 1
                End If
            Next

            If countcrd = 0 Then
                lodecradentials()
                Exit Sub
            End If
        Else


            ' msgssndateTextBox is filled only by MonthCalendar1_DateChanged, so it stays empty
            ' until a day has been clicked on the calendar.
            If msgssndateTextBox.Text = "" Then

                MsgBox("Please select a date from the calender first!", vbExclamation)
                Exit Sub

            End If

            ' ComboBox1 still showing its "Time:" prompt means no time has been picked; the same
            ' Contains and ToString round trip applies as above.
            If ComboBox1.Text.Contains("Time:").ToString Then
                MsgBox("You must select the time to send.", MsgBoxStyle.Information)
                Exit Sub
            End If

            Dim textday As String
            Dim textday2 As String
            Dim textdayint As Integer
            Dim textdayint2 As Integer
            Dim msgbtxt As String
            Dim mdule As String
            Dim prmptstl As MsgBoxStyle
            Dim mdulersp As MsgBoxResult
            Dim sndtempdate As String


            Dim editstrgdate As String


            ' In yyyyMMdd form the digits run from most to least significant, so numeric order of
            ' the two integers matches calendar order. Today compares equal and is allowed; only
            ' the day is compared, and the chosen time is not checked against now. CDate parses
            ' with the current culture, the same one ToShortDateString used to write the text.
            textday = CDate(msgssndateTextBox.Text).ToString("yyyyMMdd")


            textdayint = CType(textday, Integer)


            textday2 = Date.Today.ToString("yyyyMMdd")


            textdayint2 = CType(textday2, Integer)


            If textdayint < textdayint2 Then
                MsgBox("Must be a future date!", MsgBoxStyle.Exclamation)

                Exit Sub
            Else

                msgbtxt = "Send current message with any attachments on" & vbCr & _
                          "the date currently selected on the calender?"
                prmptstl = MsgBoxStyle.YesNo
                mdule = "Schedule email message delivery?"
                ' Only a Yes answer writes anything to disk.
                mdulersp = MsgBox(msgbtxt, prmptstl, mdule)

                sndtempdate = msgssndateTextBox.Text.ToString


                ' A short date containing "/" would be read as nested folders, so the slashes
                ' become "-" to give one folder name per day.
                editstrgdate = Replace(sndtempdate, "/", "-")

                If mdulersp = MsgBoxResult.Yes Then

                    ' msgcntTextBox holds a running message number. Raising it before building the
                    ' path gives this message its own messageN folder, so two messages for the
                    ' same day do not overwrite each other. Its text must be numeric or the
                    ' conversion throws.
                    Dim msgcnttext As Integer = msgcntTextBox.Text
                    msgcnttext = msgcnttext + 1
                    msgcntTextBox.Text = msgcnttext.ToString

                    ' A path starting with "/" is rooted at the root of the current drive.
                    If Not IO.Directory.Exists("/Program Files/Email Double Encrypter/Delivery/" + editstrgdate.ToString) Then
                        IO.Directory.CreateDirectory("/Program Files/Email Double Encrypter/Delivery/" + editstrgdate.ToString)

                    End If

                    Dim snddirect As String = "/Program Files/Email Double Encrypter/Delivery/" + editstrgdate + "/message" + msgcntTextBox.Text.ToString

                    If Not IO.Directory.Exists(snddirect) = True Then
                        IO.Directory.CreateDirectory(snddirect)
                    End If

                    Dim sndtimefile As String
                    Dim sndfilerctxtname As String
                    Dim subjfname As String
                    Dim attcht5 As String
                    Dim attcht4 As String
                    Dim attcht3 As String
                    Dim attcht2 As String
                    Dim attcht1 As String
                    Dim bodytxtname As String


                    ' Layout of a message folder: time.txt, recipient.txt, subject.txt, body.txt
                    ' and attach1.txt to attach5.txt. SndTime_TextChanged reads these back under
                    ' the same names.
                    sndtimefile = snddirect + "/time.txt"
                    sndfilerctxtname = snddirect + "/recipient" + ".txt"
                    subjfname = snddirect + "/subject" + ".txt"
                    bodytxtname = snddirect + "/body" + ".txt"

                    attcht1 = snddirect + "/attach1" + ".txt"
                    attcht2 = snddirect + "/attach2" + ".txt"
                    attcht3 = snddirect + "/attach3" + ".txt"
                    attcht4 = snddirect + "/attach4" + ".txt"
                    attcht5 = snddirect + "/attach5" + ".txt"

                    ' The empty files are created first; each StreamWriter below then opens its
                    ' path and replaces the contents.
                    If Not IO.File.Exists(sndtimefile) Then
                        Dim fs As New IO.FileStream(sndtimefile, IO.FileMode.Create)
                        fs.Close()
                    End If

                    If Not IO.File.Exists(sndfilerctxtname) Then
                        Dim fs As New IO.FileStream(sndfilerctxtname, IO.FileMode.Create)

                        fs.Close()
                    End If

                    If Not IO.File.Exists(subjfname) Then
                        Dim fs As New IO.FileStream(subjfname, IO.FileMode.Create)

                        fs.Close()
                    End If
                    If Not IO.File.Exists(bodytxtname) Then
                        Dim fs As New IO.FileStream(bodytxtname, IO.FileMode.Create)
                        fs.Close()
                    End If

                    Dim writstm1 As New IO.StreamWriter(sndtimefile)
                    ' The picked time is stored as the list shows it, which is how the clock prints
                    ' it with seconds (e.g. "1:00:00 PM"), so it can be compared against
                    ' DateTime.Now.ToString.
                    writstm1.WriteLine(ComboBox1.Text.ToString)
                    writstm1.Close()

                    Dim writstm3 As New IO.StreamWriter(sndfilerctxtname)
                    ' Recipient and subject are read back with a single ReadLine, so only their
                    ' first line is used when sending.
                    writstm3.WriteLine(RecipientTextBox.Text.ToString)
                    writstm3.Close()

                    Dim writstm0 As New IO.StreamWriter(subjfname)
                    writstm0.WriteLine(SubjectTextBox.Text.ToString)
                    writstm0.Close()

                    Dim writstm5 As New IO.StreamWriter(bodytxtname)

                    ' The body is saved as plain lines of text; fonts, colours and other rich
                    ' formatting in RichTextBox1 are not stored.
                    For Each s As String In RichTextBox1.Lines

                        writstm5.WriteLine(s.ToString)
                    Next

                    writstm5.Close()

                    ' An attachment file is written only for a filled box. The sender treats a
                    ' missing attachN.txt as no attachment, so the numbers can have gaps, for
                    ' example attach1 and attach3 with no attach2.
                    If attachTextBox1.Text <> "" Then
                        Dim writstm6 As New IO.StreamWriter(attcht1)
                        writstm6.WriteLine(attachTextBox1.Text.ToString)
                        writstm6.Close()
                    End If

                    If attachTextBox2.Text <> "" Then
                        Dim writstm7 As New IO.StreamWriter(attcht2)
                        writstm7.WriteLine(attachTextBox2.Text.ToString)
                        writstm7.Close()
                    End If

                    If attachTextBox3.Text <> "" Then
                        Dim writstm8 As New IO.StreamWriter(attcht3)
                        writstm8.WriteLine(attachTextBox3.Text.ToString)
                        writstm8.Close()
                    End If

                    If attachTextBox4.Text <> "" Then
                        Dim writstm9 As New IO.StreamWriter(attcht4)
                        writstm9.WriteLine(attachTextBox4.Text.ToString)
                        writstm9.Close()
                    End If

                    If attachTextBox5.Text <> "" Then
                        Dim writstm10 As New IO.StreamWriter(attcht5)
                        writstm10.WriteLine(attachTextBox5.Text.ToString)
                        writstm10.Close()
                    End If


                End If

                ' This runs whether or not the user answered Yes. It lists every date folder afresh.
                flderscntListBox.Items.Clear()
                ' Each entry is the full path of a date folder; the message folders inside are not
                ' listed.
                For Each flder As String In IO.Directory.GetDirectories("/Program Files/Email Double Encrypter/Delivery/")
                    flderscntListBox.Items.Add(flder.ToString)

                Next


            End If


        End If


    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' ToShortDateString follows the current culture. That text becomes the folder name once
        ' slashes are replaced, and it is also the date part compared against
        ' DateTime.Now.ToString when sending.
        msgssndateTextBox.Text = e.Start.ToShortDateString
    End Sub
    ''' <summary>
    ''' After confirmation, clears the recipient, subject, body and five attachment boxes. The date,
    ''' time and account fields are kept, as are messages already scheduled on disk.
    ''' </summary>
    Private Sub NewMessageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles nwmsgeButton.Click
        Dim msgbtxt As String = "Delete all message text with any attachments and" & vbCr & _
                          "delete the subject text and receipient text entered?"
        Dim mdule As String = "New email message?"
        Dim prmptstl As MsgBoxStyle = MsgBoxStyle.YesNo
        Dim mdulersp As MsgBoxResult


        Dim editstrgdate As String

        editstrgdate = msgssndateTextBox.Text.ToString

        editstrgdate = Replace(editstrgdate, "/", "-")


        mdulersp = MsgBox(msgbtxt, prmptstl, mdule)

        If mdulersp = MsgBoxResult.Yes Then
            attachTextBox1.Text = ""
            attachTextBox2.Text = ""
            attachTextBox3.Text = ""
            attachTextBox4.Text = ""
            attachTextBox5.Text = ""
            RecipientTextBox.Text = ""
            SubjectTextBox.Text = ""
            RichTextBox1.Text = ""
        End If

        If mdulersp = MsgBoxResult.No Then
            MsgBox("Operation cancelled", vbInformation)
            Exit Sub
        End If

    End Sub

    Private Sub SndTime_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SndTime.TextChanged
        ' Runs whenever the timer changes SndTime and acts only when the text is "1".
        ' msgstosenddatListBox, msgstosendtimeListBox and msgstosendfldrListBox are read as
        ' parallel lists: entry i of each describes the same message, so all three must hold the
        ' same number of entries in the same order.
        Dim textm As String = SndTime.Text
        Dim textm2 As Integer = CType(textm, Integer)

        Dim scntmsg As Integer
        Dim todtim As String
        Dim fildirect As Object
        Dim foldertm As String
        Dim subjf As String
        Dim bodytxt As String
        Dim receivetxt As String
        Dim reader As IO.StreamReader
        Dim reader2 As IO.StreamReader
        Dim sndrecv As String
        Dim sndsbj As String
        Dim bdytxt As String
        If textm2 = 1 Then
            ' DateTime.Now.ToString prints the culture's short date followed by the long time with
            ' seconds. A match therefore needs the stored date and time printed the same way, and
            ' a check has to run while the clock shows that exact second.
            todtim = DateTime.Now.ToString
            scntmsg = 0
            ' fildirect only drives the loop; scntmsg is the shared index into all three lists.
            For Each fildirect In msgstosenddatListBox.Items

                foldertm = msgstosenddatListBox.Items.Item(scntmsg).ToString + " " + _
                            msgstosendtimeListBox.Items.Item(scntmsg).ToString

                If todtim.ToString = foldertm.ToString Then

                    receivetxt = msgstosendfldrListBox.Items.Item(scntmsg).ToString + "/recipient.txt"
                    reader = New IO.StreamReader(receivetxt)
                    sndrecv = reader.ReadLine
                    RecipientTextBoxA.Text = sndrecv.ToString
                    reader.Close()

                    subjf = msgstosendfldrListBox.Items.Item(scntmsg).ToString + "/subject.txt"
                    reader2 = New IO.StreamReader(subjf)
                    sndsbj = reader2.ReadLine
                    SubjectTextBoxA.Text = sndsbj.ToString
                    reader2.Close()


                    bodytxt = msgstosendfldrListBox.Items.Item(scntmsg).ToString + "/body.txt"
                    bdytxt = bodytxt.ToString

                    ' PlainText loading keeps every line of body.txt, unlike recipient and
                    ' subject, which take only the first.
                    RichTextBox1a.LoadFile(bdytxt.ToString, RichTextBoxStreamType.PlainText)

                    ' attachN.txt holds the path of attachment N; a missing file leaves its box empty.
                    Dim atchboxes() As TextBox = {attachTextBox1a, attachTextBox2a, attachTextBox3a, attachTextBox4a, attachTextBox5a}
                    For atchn As Integer = 1 To 5
                        Dim atchfile As String = msgstosendfldrListBox.Items.Item(scntmsg).ToString + "/attach" + atchn.ToString + ".txt"
                        atchboxes(atchn - 1).Text = ""
                        ' Only the first line is taken, which is the single path the scheduler
                        ' wrote.
                        If IO.File.Exists(atchfile) Then atchboxes(atchn - 1).Text = IO.File.ReadAllLines(atchfile)(0)
                    Next
                    ' The send reads the controls just filled. If several entries share the same
                    ' date and time, each is loaded and sent in turn on the UI thread before the
                    ' loop moves on.
                    sendscheduledmail()

                End If
                scntmsg = scntmsg + 1
            Next

        End If

    End Sub

    ''' <summary>
    ''' Each tick moves SndTime one step through 0, 1, 2, then 2 is reset to 0 straight away. Every
    ''' change fires SndTime_TextChanged, which acts only on 1, so due messages are checked on every
    ''' other tick.
    ''' </summary>
    Private Sub sndTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles sndTimer.Tick

        Dim textm As String = SndTime.Text
        ' SndTime must hold a whole number, or this conversion throws.
        Dim textm2 As Integer = CType(textm, Integer)
        Dim scnttm As Integer

        scnttm = textm2 + 1

        ' Assigning the Integer converts it to text and fires SndTime_TextChanged; setting "0"
        ' right after fires it again with a value it ignores.
        SndTime.Text = scnttm

        If SndTime.Text = "2" Then
            SndTime.Text = "0"
        End If

    End Sub

    ''' <summary>
    ''' Builds one message from the "a" controls and the account fields and sends it synchronously.
    ''' Any failure, including a bad address or a missing attachment file, shows the full exception
    ''' text and returns without the confirmation box.
    ''' </summary>
    Public Sub sendscheduledmail()
        Dim snmt As New SmtpClient
        Dim msg As New Net.Mail.MailMessage
        Try

            snmt.UseDefaultCredentials = False
            snmt.Credentials = New Net.NetworkCredential(Trim(userTextBox.Text.ToString), Trim(passwordTextBox.Text.ToString))
            ' With port 587 and EnableSsl, SmtpClient connects in plain text and then switches to
            ' TLS with STARTTLS before logging in. Host, user, password and sender are trimmed so
            ' stray spaces do not break the login or the address.
            snmt.Port = 587

            snmt.EnableSsl = True
            snmt.Host = Trim(srvrhostTextBox.Text.ToString)

            msg = New MailMessage
            msg.From = New MailAddress(Trim(sndrTextBox.Text.ToString))

            ' MailAddressCollection.Add accepts a comma-separated list, so the single line in
            ' recipient.txt can name several addresses.
            msg.To.Add(RecipientTextBoxA.Text.ToString)

            msg.Subject = SubjectTextBoxA.Text.ToString
            msg.IsBodyHtml = False


            ' An empty body is left unset rather than assigned an empty string.
            If RichTextBox1a.Text <> "" Then
                msg.Body = RichTextBox1a.Text.ToString
            End If

            If attachTextBox1a.Text <> "" Then
                ' Attachment opens the file when it is built, so a path that no longer exists
                ' throws here and nothing is sent.
                msg.Attachments.Add(New Net.Mail.Attachment(attachTextBox1a.Text))
            End If
            If attachTextBox2a.Text <> "" Then
                msg.Attachments.Add(New Net.Mail.Attachment(attachTextBox2a.Text))
            End If
            If attachTextBox3a.Text <> "" Then
                msg.Attachments.Add(New Net.Mail.Attachment(attachTextBox3a.Text))
            End If
            If attachTextBox4a.Text <> "" Then
                msg.Attachments.Add(New Net.Mail.Attachment(attachTextBox4a.Text))
            End If
            If attachTextBox5a.Text <> "" Then
                msg.Attachments.Add(New Net.Mail.Attachment(attachTextBox5a.Text))
            End If

            snmt.Send(msg)

        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Exit Sub runs the Finally block first and then leaves before the success message.
            Exit Sub
        Finally
            ' The attachment files and the connection are released whether or not the send went through.
            msg.Attachments.Dispose()
            snmt.Dispose()
        End Try

        ' Lets the form repaint after the blocking send, before the confirmation box appears.
        Application.DoEvents()


        MsgBox("Scheduled mail sent to:" & vbCr & _
               RecipientTextBoxA.Text.ToString)


    End Sub

    ''' <summary>
    ''' Opens a new secure1 form without blocking this one; each click creates another instance.
    ''' </summary>
    Private Sub UnlockToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UnlockToolStripMenuItem.Click
        Dim sec1f As New secure1


        sec1f.Show()
    End Sub

End Class
