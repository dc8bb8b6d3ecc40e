Imports System.IO
Imports SpeechLib
Imports Ionic.Zip
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ImportFileMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportFileMenuItem.Click
        Dim OpenFileDialog1 As New OpenFileDialog

        OpenFileDialog1.Filter = "Text Files|*.txt"
        OpenFileDialog1.InitialDirectory = "/Program Files/Email Double Encrypter/Files"
        If wnvrsn.Text.ToString() = "64" Then OpenFileDialog1.InitialDirectory = ("/Program Files (x86)/Email Double Encrypter/Files")
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim FileStream = File.OpenText(OpenFileDialog1.FileName.ToString)
            RichTextBox1.LoadFile(OpenFileDialog1.FileName.ToString, RichTextBoxStreamType.PlainText)
            FileStream.Close()
            Application.DoEvents()
            OpenFileDialog1.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Each tick adds one to txtTime. Changing the text fires txtTime_TextChanged, where every
    ''' timed step runs. CInt throws if the box holds non-numeric text.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim myVal As String = txtTime.Text
        Dim myINT As Integer = CInt(myVal)
        Dim myNEWINT As Integer = myINT + 1
        txtTime.Text = myNEWINT
    End Sub
    ''' <summary>
    ''' Runs staged start-up by tick count: the licence check at 5, lodlst at 9 and re-enabling the
    ''' form at 14. Once paidbox is checked at a count of 6 or more the timer stops, so counts 9 and
    ''' 14 are reached only while it stays unchecked. An unregistered session gets a warning at 600
    ''' and is ended at 630 or later.
    ''' </summary>
    Private Sub txtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged

        Dim myVal As String = txtTime.Text
        Dim myINT As Integer = CInt(myVal)

        If myINT = 5 Then
            checkforuser()
        End If

        If myINT >= 6 And paidbox.CheckState = CheckState.Checked Then
            Timer1.Stop()
            Timer1.Enabled = False
        End If

        If myINT = 9 Then lodlst()
        If myINT = 14 Then Me.Enabled = True

        If myINT = 600 And paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("Time expired!", MsgBoxStyle.Exclamation)
        End If

        ' End stops the process at once, without raising the form's closing events.
        If myINT >= 630 And paidbox.CheckState = CheckState.Unchecked Then End
    End Sub

    ''' <summary>
    ''' Opens the current user's key read-only. With no key, the user is asked whether to continue
    ''' unregistered, and answering No opens the order page. With a key, the named value is read
    ''' with a default of 0, stored as "&lt;value&gt;.txt" in localregval, and remotelookup is
    ''' called unless the value is empty or "0".
    ''' </summary>
    Sub checkforuser()

        Dim myRegistry As RegistryKey
        myRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Username", False)

        If myRegistry Is Nothing Then
            Dim wait As String = "http://www.vendor.example/EmailDoubleEncrypter.html"
            Dim lngReturn As Object
            Dim strPrompt, strTitle, intStyle As Object
            strPrompt = ("No program key found! Are you sure you want to" & vbCr & "continue unregistered? You can register online instantly.")
            strTitle = "Continue Unregistered?"
            intStyle = MsgBoxStyle.YesNo
            lngReturn = MsgBox(strPrompt, intStyle, strTitle)
            If lngReturn = MsgBoxResult.No Then
                ' A failure to open the browser is ignored, and the method returns right after.
                On Error Resume Next
                System.Diagnostics.Process.Start(wait).ToString()
            End If
            Return
        Else
            MsgBox("Email  Double Encrypter will terminate in 10 minutes after starting when Email  Double Encrypter is unregistered.", MsgBoxStyle.OkOnly)
            Dim myVal As String = myRegistry.GetValue("yy873hcvt9wq3", 0).ToString
            myRegistry.Close()

            Dim lookup As String = myVal.ToString & ".txt"
            localregval.Text = ""
            localregval.Text = lookup

            If myVal = "" Then Return
            If myVal = "0" Then Return

            remotelookup()
        End If
    End Sub

    ''' <summary>
    ''' Downloads the file named in localregval from the fixed server base address and writes it
    ''' into the install folder. Only after a successful write is paidbox checked, which turns on
    ''' the paid features and stops Timer1. Any error, including a missing file on the server, which
    ''' makes GetResponse throw, jumps to FileNotFound and leaves paidbox unchanged.
    ''' </summary>
    Public Sub remotelookup()
        Dim url1 As String = "http://vendor.example/"
        On Error GoTo FileNotFound
        Dim filetitle As String = localregval.Text
        Dim url As String = url1.ToString & filetitle.ToString
        Dim curFile As String = "/Program Files/Email Double Encrypter/" & filetitle.ToString
        If wnvrsn.Text.ToString() = "64" Then curFile = ("/Program Files (x86)/Email Double Encrypter/" & filetitle.ToString)
        Dim req As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(url)
        Dim response As System.Net.HttpWebResponse = req.GetResponse()
        Dim sChunks As System.IO.Stream = response.GetResponseStream
        ' The VB bound 100000 gives a 100001-byte buffer. The loop reads until the stream ends or
        ' the buffer is full, so at most 100001 bytes are saved.
        Dim sBuffer(100000) As Byte
        Dim iBytesRead As Integer
        Dim iTotalRead As Integer = 0
        Dim iBytesToRead As Integer = sBuffer.Length
        While iBytesToRead > 0
            iBytesRead = sChunks.Read(sBuffer, iTotalRead, iBytesToRead)
            If iBytesRead = 0 Then
                Exit While
            End If
            iTotalRead += iBytesRead
            iBytesToRead -= iBytesRead
        End While
        Dim saveFile As New FileStream(curFile.ToString, FileMode.OpenOrCreate, FileAccess.Write)
        saveFile.Write(sBuffer, 0, iTotalRead)
        sChunks.Close()
        saveFile.Close()
        paidbox.CheckState = CheckState.Checked
        Return

FileNotFound:
        Err.Clear()
        MsgBox("User info not found!", MsgBoxStyle.Exclamation)
    End Sub
    ''' <summary>
    ''' Answering No runs the order menu item, which opens the order page. Answering Yes only lists
    ''' the features that stay unavailable.
    ''' </summary>
    Sub showmsg()
        Dim message As String = ("Are you sure want to continue unregistered?" & vbCr & "Parts of this program won't function while" & vbCr & "running in demo mode. You can pay online in" & vbCr & "less than two minutes for a lifeteime license.")
        Dim title As String = "Exit Now?"
        Dim style As MsgBoxStyle

        Dim response As MsgBoxResult
        style = MsgBoxStyle.YesNo
        response = MsgBox(message, style, title)
        If response = MsgBoxResult.No Then
            OrderToolStripMenuItem.PerformClick()
        End If
        If response = MsgBoxResult.Yes Then
            MsgBox("File saving and copying not enabled" & vbCr & "and other program features unavailable.")
        End If
    End Sub
    ''' <summary>
    ''' Decryption decodes the Safe.txt file that EncypMenuItem wrote, not the text now in the box,
    ''' so it only gives the right result after an encryption. The decoded file is then loaded back
    ''' and shown in the plain font.
    ''' </summary>
    Private Sub decrpMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles decrpMenuItem.Click
        If RichTextBox1.Text = "" Then
            MsgBox("Enter some text first!", MsgBoxStyle.Exclamation)
            Return
        End If
        ' SelectionFont is Nothing when the selection mixes fonts. The FontFamily access then
        ' throws and lands at notencrypted, as does any error from DecodeFile or LoadFile.
        On Error GoTo notencrypted
        If RichTextBox1.SelectionFont.FontFamily.Name.ToString = "Microsoft Sans Serif" Then
            MsgBox("Text is readable!", MsgBoxStyle.Exclamation)
            Return
        End If

        If wnvrsn.Text = "32" Then
            ' Source and destination are the same path, so the encoded file is decoded in place.
            DecodeFile("/Program Files/Email Double Encrypter/Files/Safe.txt", "/Program Files/Email Double Encrypter/Files/Safe.txt")

            Application.DoEvents()

            RichTextBox1.Text = ""
            RichTextBox1.LoadFile("/Program Files/Email Double Encrypter/Files/Safe.txt", RichTextBoxStreamType.PlainText)

            RichTextBox1.SelectAll()
            RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
        End If

        If wnvrsn.Text = "64" Then
            DecodeFile("/Program Files (x86)/Email Double Encrypter/Files/Safe.txt", "/Program Files (x86)/Email Double Encrypter/Files/Safe.txt")

            Application.DoEvents()

            RichTextBox1.Text = ""
            RichTextBox1.LoadFile("/Program Files (x86)/Email Double Encrypter/Files/Safe.txt", RichTextBoxStreamType.PlainText)

            RichTextBox1.SelectAll()
            RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
        End If
        Return

notencrypted:
        MsgBox("Not encrypted text!", MsgBoxStyle.Exclamation)
    End Sub
    ''' <summary>
    ''' Each call opens a new, non-modal Contacts window.
    ''' </summary>
    Private Sub ContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactsToolStripMenuItem.Click
        Dim newViewbr As New Contacts()
        newViewbr.Show()
    End Sub
    Private Sub AboutEmailEncrypterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutEmailEncrypterToolStripMenuItem.Click
        Dim newViewbr As New AboutBox1()
        newViewbr.Show()
    End Sub
    ''' <summary>
    ''' Shows the support address and prefills the recipient and subject boxes with it.
    ''' </summary>
    Private Sub ContactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactToolStripMenuItem.Click
        MsgBox("Contact us by email at support@vendor.example")
        RecipientTextBox.Text = ("support@vendor.example")
        SubjectTextBox.Text = ("About Email Double Encrypter")
    End Sub
    Private Sub HelpToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim newViewbr As New Zhelp()
        newViewbr.Show()
    End Sub
    Private Sub OrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderToolStripMenuItem.Click
        Dim strURL As String = "http://www.vendor.example/EmailDoubleEncrypter.html"
        ' Errors starting the browser are ignored.
        On Error Resume Next
        Process.Start(strURL)
    End Sub
    ''' <summary>
    ''' Applies the same Wingdings 2 display as the first stage of EncypMenuItem to the whole text.
    ''' </summary>
    Private Sub WingdingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RichTextBox1.SelectAll()
        RichTextBox1.SelectionFont = New Font("Wingdings 2", 8.25)
    End Sub
    ''' <summary>
    ''' Restores the plain font that decrpMenuItem and SpekeToolStripMenuItem test for.
    ''' </summary>
    Private Sub PlainTextToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RichTextBox1.SelectAll()
        RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
    End Sub
    ''' <summary>
    ''' The first stage only changes the font, so the characters stay the same. The second stage
    ''' saves the text to Safe.txt and runs EncodeFile over that file in place. SaveFile with
    ''' PlainText writes characters without fonts, so the file holds the text as typed.
    ''' </summary>
    Private Sub EncypMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncypMenuItem.Click
        If RichTextBox1.Text = "" Then
            MsgBox("Enter some text first!", MsgBoxStyle.Exclamation)
            Return
        End If

        RichTextBox1.SelectAll()
        RichTextBox1.SelectionFont = New Font("Wingdings 2", 8.25)
        MsgBox("First encryption completed!")

        If wnvrsn.Text.ToString() = "32" Then
            Try
                RichTextBox1.SaveFile("/Program Files/Email Double Encrypter/Files/Safe.txt", RichTextBoxStreamType.PlainText)
            Catch ex As Exception
                ' If the save fails, for example when stprrmissions could not open up the folder,
                ' the font is reverted so the box does not look encrypted when no encoded file was
                ' written.
                MsgBox("Permissions to allow access to:" & vbCr & "/Program Files/Email Double Encrypter/Files/" & vbCr & "has still not been enabled for logged on user.")
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
                Exit Sub
            End Try

            EncodeFile("/Program Files/Email Double Encrypter/Files/Safe.txt", "/Program Files/Email Double Encrypter/Files/Safe.txt")
            MsgBox("Second encryption completed!", MsgBoxStyle.Exclamation)
            Application.DoEvents()
        End If

        If wnvrsn.Text.ToString() = "64" Then
            Try
                RichTextBox1.SaveFile("/Program Files (x86)/Email Double Encrypter/Files/Safe.txt", RichTextBoxStreamType.PlainText)
            Catch ex As Exception
                MsgBox("Permissions to allow access to:" & vbCr & "/Program Files (x86)/Email Double Encrypter/Files/" & vbCr & "has still not been enabled for logged on user.")
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionFont = New Font("Microsoft Sans Serif", 8.25)
                Exit Sub
            End Try
            EncodeFile("/Program Files (x86)/Email Double Encrypter/Files/Safe.txt", "/Program Files (x86)/Email Double Encrypter/Files/Safe.txt")
            MsgBox("Second encryption completed!", MsgBoxStyle.Exclamation)
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Extracts every entry of the chosen zip into the zip's own folder, overwriting existing files
    ''' without asking. Any error from reading or extracting is shown, and the method returns before
    ''' the completion message.
    ''' </summary>
    Private Sub UnzpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnzpToolStripMenuItem.Click
        Dim OpenFileDialog2 As New OpenFileDialog
        OpenFileDialog2.InitialDirectory = ("/Program Files/Email Double Encrypter/Files/")
        If wnvrsn.Text.ToString = "64" Then OpenFileDialog2.InitialDirectory = ("/Program Files (x86)/Email Double Encrypter/Files/")
        OpenFileDialog2.Filter = "Zip Files|*.Zip"
        OpenFileDialog2.FileName = ""
        Dim dlgResult As DialogResult = OpenFileDialog2.ShowDialog()
        If dlgResult = DialogResult.Cancel Then
            MsgBox("Operation cancelled.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If dlgResult = DialogResult.OK Then
            Try
                ' For "C:\F\a.zip" the last separator is at 5, so destDir becomes "C:\F\" with the
                ' trailing separator.
                Dim myPos As Integer = InStrRev(OpenFileDialog2.FileName, IO.Path.DirectorySeparatorChar)
                Dim destDir As String
                Dim myLen As Integer = Len(OpenFileDialog2.FileName.ToString)
                destDir = Strings.Left(OpenFileDialog2.FileName, myPos)
                Using zip As ZipFile = ZipFile.Read(OpenFileDialog2.FileName)
                    zip.ExtractAll(destDir, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
                Exit Sub
            End Try
        End If
        Application.DoEvents()
        MsgBox("Unzip operation complete!", MsgBoxStyle.Exclamation)
    End Sub
    ''' <summary>
    ''' Forwards to the save-and-zip menu item, so both run the same code.
    ''' </summary>
    Private Sub RemoveToolStripMenuItem_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        savzpMenuItem2.PerformClick()
    End Sub
    ''' <summary>
    ''' Reading aloud requires non-empty text whose control font is the plain one. Note that
    ''' RichTextBox1.Font is checked here, not the selection font that encryption changes.
    ''' </summary>
    Private Sub SpekeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpekeToolStripMenuItem.Click

        If RichTextBox1.Text = "" Then
            MsgBox("Enter some text to read first!", MsgBoxStyle.Exclamation)
            Return
        End If

        On Error GoTo comperr

        If RichTextBox1.Font.FontFamily.Name.ToString <> "Microsoft Sans Serif" Then
            MsgBox("Only plain text is readable!", MsgBoxStyle.Exclamation)
            Return
        End If

        Dim dynamicVoice As New SpVoice

        Dim voiceToken As SpObjectToken
        ' The text is spoken once for each installed voice whose description contains the fixed
        ' name, so several matches repeat it and no match speaks nothing, with no message. After
        ' the loop, Voice is left at the last token listed.
        For Each voiceToken In dynamicVoice.GetVoices()
            If voiceToken.GetDescription.ToString.Contains("Zira") Then
                dynamicVoice.Voice = voiceToken
                dynamicVoice.Speak(RichTextBox1.Text.ToString)
            End If
            dynamicVoice.Voice = voiceToken
        Next

        dynamicVoice = Nothing
        Return

comperr:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Err.Clear()
        dynamicVoice = Nothing
    End Sub
    ''' <summary>
    ''' Paid users only. CheckFileExists makes the user pick an existing file. ChDir moves to that
    ''' file's folder so the relative Save writes "&lt;name&gt;.zip" beside it, with the file stored
    ''' at the archive root. For example, "C:\F\note.txt" gives mypos 5, mylen 14, leng 9, leftside
    ''' "note.txt" and rightsie "note", so "C:\F\note.zip" is written.
    ''' </summary>
    Private Sub ZpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZpToolStripMenuItem.Click
        If paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim savefiledialog2 As New SaveFileDialog
        Dim myDIR As String = "/Program Files/Email Double Encrypter/Files/"
        If wnvrsn.Text.ToString = "64" Then myDIR = "/Program Files (x86)/Email Double Encrypter/Files/"
        savefiledialog2.InitialDirectory = myDIR
        savefiledialog2.FileName = ""
        savefiledialog2.CheckFileExists = True
        Dim dlgResult As DialogResult = savefiledialog2.ShowDialog
        If dlgResult = DialogResult.Cancel Then
            MsgBox("Operation cancelled.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If dlgResult = DialogResult.OK Then

            savfleTextBox.Text = savefiledialog2.FileName

            Dim mypos As Integer = InStrRev(savefiledialog2.FileName, IO.Path.DirectorySeparatorChar)
            Dim mylen As Integer = Len(savefiledialog2.FileName.ToString)
            Dim leftside As String
            Dim rightsie As String
            Dim leng As Integer = mylen - mypos
            leftside = Strings.Right(savefiledialog2.FileName.ToString, leng)
            rightsie = IO.Path.GetFileNameWithoutExtension(leftside)
            Dim filedir As String = Strings.Left(savefiledialog2.FileName, mypos)
            ChDir(filedir)
            Dim myzipname As String = Strings.Left(savefiledialog2.FileName.ToString, mylen - 3)
            Dim prevdir As String = filedir
            myzipname = (myzipname & "zip")
            Using xzip As New Ionic.Zip.ZipFile()
                xzip.AddFile(savefiledialog2.FileName, "")
                xzip.Save(rightsie & ".zip")
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Extracts only entries whose names contain ".txt" into the zip's folder and loads each into
    ''' RichTextBox1, so the last matching entry is the one left shown. An entry name that includes
    ''' folders is extracted under those folders, and the matching path is loaded.
    ''' </summary>
    Private Sub UnzlodeMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UnzlodeMenuItem.Click

        Dim OpenFileDialog2 As New OpenFileDialog
        OpenFileDialog2.InitialDirectory = ("/Program Files/Email Double Encrypter/Files/").ToString
        If wnvrsn.Text.ToString = "64" Then OpenFileDialog2.InitialDirectory = ("/Program Files (x86)/Email Double Encrypter/Files/").ToString
        OpenFileDialog2.Filter = "Zip Files|*.Zip"
        OpenFileDialog2.FileName = ""

        Dim dlgResult As DialogResult = OpenFileDialog2.ShowDialog()
        If dlgResult = DialogResult.Cancel Then
            MsgBox("Operation cancelled.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If dlgResult = DialogResult.OK Then
            Try
                Dim myPos As Integer = InStrRev(OpenFileDialog2.FileName, IO.Path.DirectorySeparatorChar)
                Dim destDir As String
                Dim myLen As Integer = Len(OpenFileDialog2.FileName.ToString)
                destDir = Strings.Left(OpenFileDialog2.FileName, myPos)
                Using zip As ZipFile = ZipFile.Read(OpenFileDialog2.FileName)
                    Application.DoEvents()
                    Dim entry As ZipEntry
                    For Each entry In zip
                        Dim myname As String = entry.FileName.ToString
                        If entry.FileName.Contains(".txt") Then
                            entry.Extract(destDir, ExtractExistingFileAction.OverwriteSilently)
                            RichTextBox1.LoadFile(destDir & myname, RichTextBoxStreamType.PlainText)
                        End If
                    Next
                End Using
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
                Exit Sub
            End Try
        End If
        Application.DoEvents()
        MsgBox("Unzip operation complete!", MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Clears and hides the first of the five attachment boxes that has focus. The checks do not
    ''' use ctrl, so each pass tests the same boxes, and if none has focus nothing changes.
    ''' </summary>
    Private Sub RemoveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemoveToolStripMenuItem.Click
        Dim ctrl As Object
        For Each ctrl In Me.Controls
            If attachTextBox1.Focused() Then
                attachTextBox1.Text = ""
                attachTextBox1.Visible = False
                Exit Sub
            End If
            If attachTextBox2.Focused() Then
                attachTextBox2.Text = ""
                attachTextBox2.Visible = False
                Exit Sub
            End If
            If attachTextBox3.Focused() Then
                attachTextBox3.Text = ""
                attachTextBox3.Visible = False
                Exit Sub
            End If
            If attachTextBox4.Focused() Then
                attachTextBox4.Text = ""
                attachTextBox4.Visible = False
                Exit Sub
            End If
            If attachTextBox5.Focused() Then
                attachTextBox5.Text = ""
                attachTextBox5.Visible = False
                Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' Paid users only, and the body must be non-empty. The text is saved as plain characters with
    ''' no font data, so text shown in Wingdings 2 is saved as the characters typed.
    ''' </summary>
    Private Sub SaveasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles svasMenuItem.Click
        If paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If RichTextBox1.Text = "" Then
            MsgBox("Message body not found!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim SaveFileDialog2 As New SaveFileDialog
        SaveFileDialog2.InitialDirectory = "/Program Files/Email Double Encrypter/Files"
        If wnvrsn.Text.ToString = "64" Then SaveFileDialog2.InitialDirectory = "/Program Files (x86)/Email Double Encrypter/Files"
        SaveFileDialog2.Filter = "Encypted files(*.txt)|*.txt"
        If SaveFileDialog2.ShowDialog = DialogResult.OK Then
            RichTextBox1.SaveFile(SaveFileDialog2.FileName.ToString(), RichTextBoxStreamType.PlainText)
            Dim frfile As String = SaveFileDialog2.FileName
            Dim flen As Integer = Len(frfile)
            Dim fpos As Integer = InStrRev(frfile, IO.Path.DirectorySeparatorChar)
            Dim tdir As String = Strings.Left(frfile, fpos)
            MsgBox("File saved to:" & vbCr & SaveFileDialog2.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Paid users only, and the body must be non-empty. The text is saved to the chosen .txt file,
    ''' then ChDir to its folder makes the relative Save create "&lt;name&gt;.zip" beside it. For
    ''' "C:\F\msg.txt" that gives "C:\F\msg.zip", the same full path that myzipname builds for the
    ''' message.
    ''' </summary>
    Private Sub SaveasZToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles savzpMenuItem2.Click
        If paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If RichTextBox1.Text = "" Then
            MsgBox("Message body not found!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Cleared first so savfleTextBox stays empty when the dialog is cancelled. Otherwise it is
        ' set to the chosen path below.
        savfleTextBox.Text = ""
        Dim savefiledialog1 As New SaveFileDialog
        Dim mybrws As String = "/Program Files/Email Double Encrypter/Files/"
        If wnvrsn.Text.ToString = "64" Then mybrws = ("/Program Files (x86)/Email Double Encrypter/Files/")
        savefiledialog1.InitialDirectory = mybrws
        savefiledialog1.FileName = ""
        savefiledialog1.Filter = "Text Files|*.txt"
        If savefiledialog1.ShowDialog = DialogResult.OK Then

            savfleTextBox.Text = savefiledialog1.FileName

            RichTextBox1.SaveFile(savefiledialog1.FileName, RichTextBoxStreamType.PlainText)
            Application.DoEvents()

            Dim mypos As Integer = InStrRev(savefiledialog1.FileName, IO.Path.DirectorySeparatorChar)
            Dim mylen As Integer = Len(savefiledialog1.FileName.ToString)
            Dim leftside As String
            Dim rightsie As String
            Dim leng As Integer = mylen - mypos
            leftside = Strings.Right(savefiledialog1.FileName.ToString, leng).ToString
            rightsie = IO.Path.GetFileNameWithoutExtension(leftside)
            Dim mydir As String = Strings.Left(savefiledialog1.FileName, mypos)
            ChDir(mydir)
            Dim myzipname As String = mydir & rightsie & "."
            Dim prevdir As String = mydir
            myzipname = (myzipname & "zip")
            Using xzip As New Ionic.Zip.ZipFile()
                xzip.AddFile(savefiledialog1.FileName, "")
                xzip.Save(rightsie.ToString & ".zip")
            End Using
            MsgBox("Current text saved and zipped to file location:" & vbCr & myzipname.ToString, MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
