' Keeps an address book in which each contact is a plain text file of eleven lines, named from the
' last name followed by the first name plus ".txt", in a Contacts folder under Program Files;
' pictures with the same base name live in a sibling Pictures folder. wndwtest must run before any
' path is built, because the "32" or "64" it puts in wnvrsn chooses between the "Program Files"
' and "Program Files (x86)" roots. ListBox1 shows "First Last" names and ListBox2 holds the
' matching file path at the same index. Selecting a name copies the index across and fillfeelds
' reads that file back into the fields. Adding, editing and removing a contact also adds or
' removes its email in Form1.cntctsListBox, and the back color is kept under the current user's
' registry as Red, Green and Blue values.
Imports System.IO
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports System.Security

Public Class Contacts
    Public myCaller As Form1
    ''' <summary>
    ''' Validates the fields, then writes the contact file and lists it. The checks run in order and
    ''' the first one that fails shows its message and stops the add, so nothing is written until
    ''' all of them pass.
    ''' </summary>
    Private Sub adcontactButton_Click(sender As System.Object, e As System.EventArgs) Handles adcontactButton.Click

        If FirstnameTextBox.Text = "" Then
            MsgBox("First name field is required.")
            Exit Sub
        End If

        If mddlenameTextBox.Text = "" Then
            MsgBox("Middle name or initial is " & vbCr & "required or enter - or N for none.")
            Exit Sub
        End If


        If LastnameTextBox.Text = "" Then
            MsgBox("Last name field is required.")
            Exit Sub
        End If

        If emailTextBox.Text = "" Then
            MsgBox("Email address is required.")
            Exit Sub
        End If

        ' The "@" and "." tests are separate and position-free: "a.b@c" passes both, while "ab@c"
        ' stops at the dot check.
        If emailTextBox.Text.Contains("@") = False Then
            MsgBox("Missing @ in email address!", vbExclamation)
            Exit Sub

        End If

        If emailTextBox.Text.Contains(".") = False Then
            MsgBox("Missing dot(.) in email address!", vbExclamation)
            Exit Sub

        End If


        ' The file name joins last and first name with no separator, so "Smith" and "Ann" give
        ' "SmithAnn.txt". A leading slash roots the path at the current drive.
        Dim newcontctfile As String = "/Program Files/Email Double Encrypter/Contacts/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".txt"


        ' wnvrsn was set by wndwtest during Contacts_Load; "64" swaps in the "Program Files (x86)"
        ' root.
        If wnvrsn.Text = "64" Then

            newcontctfile = "/Program Files (x86)/Email Double Encrypter/Contacts/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".txt"


        End If

        ' File.Create makes the file or empties an existing one. Its handle is closed at once
        ' because the StreamWriter below opens the same path and would fail while this stream
        ' still held the file.
        Dim CreateFile As FileStream = File.Create(newcontctfile)
        CreateFile.Close()

        ListBox2.Refresh()

        Dim frstlstnme As String
        frstlstnme = FirstnameTextBox.Text.ToString & " " & LastnameTextBox.Text.ToString

        ' A name already listed keeps its one entry in each list, so both stay parallel.
        If ListBox1.Items.Contains(frstlstnme.ToString) = False Then

            ' When the name is already listed, no list entry is added, but the file below is still
            ' rewritten at the same path with the new field values.
            ListBox2.Items.Add(newcontctfile.ToString)
            ListBox1.Items.Add(FirstnameTextBox.Text.ToString & " " & LastnameTextBox.Text.ToString)

        End If

        ListBox1.Refresh()

        Application.DoEvents()

        ' srfile rebuilds the same path as newcontctfile from the same fields and wnvrsn value.
        Dim srfile As String = "/Program Files/Email Double Encrypter/Contacts/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".txt"
        If wnvrsn.Text = "64" Then

            srfile = "/Program Files (x86)/Email Double Encrypter/Contacts/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".txt"


        End If

        Dim SWrtr As StreamWriter = New StreamWriter(srfile.ToString)

        SWrtr.WriteLine(TextBox1.Text)
        SWrtr.WriteLine(FirstnameTextBox.Text)
        SWrtr.WriteLine(mddlenameTextBox.Text)
        SWrtr.WriteLine(LastnameTextBox.Text)
        SWrtr.WriteLine(streetTextBox.Text)
        SWrtr.WriteLine(CityTextBox.Text)
        SWrtr.WriteLine(statTextBox.Text)
        SWrtr.WriteLine(CountryTextBox.Text)
        SWrtr.WriteLine(PhonenumTextBox.Text)
        SWrtr.WriteLine(PctureTextBox.Text)
        SWrtr.WriteLine(emailTextBox.Text)
        SWrtr.Close()


        ' The email goes to Form1's list on every successful click, including when the name was
        ' already listed.
        Form1.cntctsListBox.Items.Add(emailTextBox.Text)

    End Sub
    ''' <summary>
    ''' Needs ListBox2 to have a selected item, which ListBox1_SelectedIndexChanged provides. The
    ''' picture box is hidden first and shown again only if a matching picture file is found.
    ''' </summary>
    Public Sub fillfeelds()

        PictureBox1.Visible = False

        Dim contact As String = ListBox2.SelectedItem.ToString()
        Dim Srder As StreamReader = New StreamReader(contact.ToString)
        Dim A As String

        ' A file of exactly eleven lines makes one pass. A longer file makes further passes that
        ' overwrite the fields, and ReadLine past the end returns Nothing, which leaves a field
        ' empty.
        Do While Srder.EndOfStream = False

            ' The eleven reads follow the order written in adcontactButton_Click.
            A = Srder.ReadLine()
            TextBox1.Text = A
            A = Srder.ReadLine()
            FirstnameTextBox.Text = A
            A = Srder.ReadLine()
            mddlenameTextBox.Text = A
            A = Srder.ReadLine()
            LastnameTextBox.Text = A
            A = Srder.ReadLine()
            streetTextBox.Text = A
            A = Srder.ReadLine()
            CityTextBox.Text = A
            A = Srder.ReadLine()
            statTextBox.Text = A
            A = Srder.ReadLine()
            CountryTextBox.Text = A
            A = Srder.ReadLine()
            PhonenumTextBox.Text = A
            A = Srder.ReadLine()
            PctureTextBox.Text = A
            A = Srder.ReadLine()
            emailTextBox.Text = A

        Loop

        Srder.Close()


        ' Picture lookup uses the last and first names just read. It tries jpg, gif, png and bmp
        ' in that order and shows the first that exists. A contact with both a jpg and a png shows
        ' the jpg.
        If wnvrsn.Text = "32" Then

            If System.IO.File.Exists("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".jpg") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".jpg")
                Exit Sub
            End If

            If System.IO.File.Exists("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".gif") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".gif")
                Exit Sub
            End If
            If System.IO.File.Exists("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".png") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".png")
                Exit Sub
            End If
            If System.IO.File.Exists("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".bmp") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".bmp")
                Exit Sub
            End If

        End If


        ' Same search under the "Program Files (x86)" root. If no candidate exists, the picture
        ' box stays hidden.
        If wnvrsn.Text = "64" Then


            If System.IO.File.Exists("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".jpg") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".jpg")
                Exit Sub
            End If

            If System.IO.File.Exists("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".gif") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".gif")
                Exit Sub
            End If
            If System.IO.File.Exists("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".png") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".png")
                Exit Sub
            End If
            If System.IO.File.Exists("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".bmp") = True Then
                PictureBox1.Visible = True
                PictureBox1.Load("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & ".bmp")
                Exit Sub
            End If


        End If

    End Sub

    ''' <summary>
    ''' Decides the folder root from where the program was started: a startup path containing "x86"
    ''' (case-sensitive) gives "64", and any other path gives "32".
    ''' </summary>
    Public Sub wndwtest()
        Dim workingdir As String
        workingdir = Application.StartupPath.ToString

        ' The Boolean is turned into the text "True" or "False" and compared back with True, which
        ' gives the same result as testing Contains directly.
        If workingdir.ToString.Contains("x86").ToString = True Then
            wnvrsn.Text = "64"

        Else
            wnvrsn.Text = "32"
        End If
    End Sub
    ''' <summary>
    ''' wndwtest runs first because every path below depends on wnvrsn. getbackcolors runs next so
    ''' the saved color is applied before the lists fill.
    ''' </summary>
    Private Sub Contacts_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        wndwtest()
        getbackcolors()
        Dim contctfiles As String = "/Program Files/Email Double Encrypter/Contacts/"

        If wnvrsn.Text = "64" Then
            contctfiles = "/Program Files (x86)/Email Double Encrypter/Contacts/"

        End If
        Dim ary As Array
        ' Directory.GetFiles throws if the Contacts folder does not exist, and nothing here
        ' catches it.
        ary = IO.Directory.GetFiles(contctfiles.ToString)

        Dim ctcnt As Integer = 0

        For Each element As String In ary
            ctcnt = ctcnt + 1

        Next

        ' With an empty folder both lists stay empty and the form opens with only this message.
        If ctcnt = 0 Then
            MsgBox("No contacts added yet.")
            Exit Sub
        End If

        ' Each path goes into ListBox2 and its name into ListBox1 in the same pass, so the two
        ' entries share an index, in the order GetFiles returned them.
        For Each element As String In ary

            ListBox2.Items.Add(element.ToString)

            Dim Srder As StreamReader = New StreamReader(element)
            Dim II As Integer = 0

            ' II starts at 0 and becomes 1 after one pass, so the loop body runs exactly once per
            ' file.
            Do While II <> 1

                Dim Addrs As String = Srder.ReadLine()
                Addrs = Srder.ReadLine()
                Srder.ReadLine()
                Dim A As String = Addrs
                Dim B As String = Srder.ReadLine()
                fullnameTextBox.Text = A.ToString & " " & B.ToString
                II = II + 1
            Loop
            Srder.Close()
            ' fullnameTextBox only carries the joined name from the read to the list, and is
            ' cleared for the next file.
            ListBox1.Items.Add(fullnameTextBox.Text.ToString)


            fullnameTextBox.Text = ""
            II = 0
        Next

    End Sub
    ''' <summary>
    ''' Opens the key read-only. If the key is missing the form keeps its designer back color. A
    ''' missing value within the key reads as 0.
    ''' </summary>
    Public Sub getbackcolors()
        Dim instgskey As RegistryKey

        instgskey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Contacts Backcolors", False)

        If instgskey Is Nothing Then
            Exit Sub
        Else
            colorTextBoxB.Text = instgskey.GetValue("Blue", 0).ToString
            colorTextBoxG.Text = instgskey.GetValue("Green", 0).ToString
            colorTextBoxR.Text = instgskey.GetValue("Red", 0).ToString
            instgskey.Close()
            loadcolor()
        End If


    End Sub
    ''' <summary>
    ''' The text-to-Integer conversions throw on non-numeric text. Color.FromArgb needs each channel
    ''' in 0–255, so "255", "128", "0" gives an opaque orange.
    ''' </summary>
    Public Sub loadcolor()

        Dim Rd As Integer = colorTextBoxR.Text
        Dim Gr As Integer = colorTextBoxG.Text
        Dim Bl As Integer = colorTextBoxB.Text

        BackColor = Color.FromArgb(Rd, Gr, Bl)


    End Sub
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' An index of -1 occurs when the selection is cleared, for example by the new-contact
        ' handlers, and the fields are then left as they are.
        If ListBox1.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' Copying the index keeps ListBox2 on the path that belongs to the clicked name, which
        ' fillfeelds and the remove and edit handlers all read.
        ListBox2.SelectedIndex = ListBox1.SelectedIndex
        fillfeelds()
    End Sub

    Private Sub RemoveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemoveToolStripMenuItem.Click

        If ListBox1.SelectedIndex = -1 Then

            MsgBox("You must select a contact first!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The index is saved before any list changes so both RemoveAt calls below hit the same
        ' position.
        Dim index As Integer = ListBox1.SelectedIndex

        ' The path comes from ListBox2's selection, which ListBox1_SelectedIndexChanged keeps at
        ' the same index. The file's last line, the email, leaves the main form's list too.
        Form1.cntctsListBox.Items.Remove(File.ReadAllLines(ListBox2.SelectedItem.ToString).LastOrDefault)
        ' The email was read from the file just above; the file is deleted only after that read.
        File.Delete(ListBox2.SelectedItem.ToString)

        ListBox1.Items.RemoveAt(index)

        ' Removing from both lists at one index keeps every later entry paired with its path.
        ListBox2.Items.RemoveAt(index)
        ListBox1.Refresh()
        ListBox2.Refresh()

    End Sub

    Private Sub edtMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles edtMenuItem.Click
        If ListBox1.SelectedIndex = -1 Then

            MsgBox("You must select a contact first!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Fields that adcontactButton_Click refuses leave the contact as it is; its click says why.
        If FirstnameTextBox.Text = "" Or mddlenameTextBox.Text = "" Or LastnameTextBox.Text = "" Or emailTextBox.Text.Contains("@") = False Or emailTextBox.Text.Contains(".") = False Then
            adcontactButton.PerformClick()
            Exit Sub
        End If

        Dim index As Integer = ListBox1.SelectedIndex

        ' Editing is a delete followed by a fresh add from the current field values. A changed
        ' first or last name therefore gives a new file name. The old email leaves the main form's list.
        Form1.cntctsListBox.Items.Remove(File.ReadAllLines(ListBox2.SelectedItem.ToString).LastOrDefault)
        File.Delete(ListBox2.SelectedItem.ToString)

        ListBox1.Items.RemoveAt(index)

        ListBox2.Items.RemoveAt(index)

        ' The add runs with the values currently in the fields. A contact that was listed already
        ' is removed just above, so the edited contact is appended at the end of both lists.
        adcontactButton.PerformClick()

        ListBox1.Refresh()
        ListBox2.Refresh()

    End Sub

    ''' <summary>
    ''' Sets the contact's picture. It needs Form1.paidbox checked and a first and last name, since
    ''' the picture file is named last name plus first name plus the chosen extension.
    ''' </summary>
    Private Sub brwseButton_Click(sender As System.Object, e As System.EventArgs) Handles brwseButton.Click

        If Form1.paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.")
            Exit Sub
        End If

        If FirstnameTextBox.Text = "" Then
            MsgBox("First name field is required.")
            Exit Sub
        End If


        If LastnameTextBox.Text = "" Then
            MsgBox("Last name field is required.")
            Exit Sub
        End If

        Dim ImageControl1 As New OpenFileDialog
        ImageControl1.Title = "Please Select a Picture File"
        ImageControl1.Filter = "Pictures|*.jpg;*.gif;*.png;*.bmp"
        ImageControl1.FileName = ""
        ImageControl1.InitialDirectory = "/Program Files/Email Double Encrypter/Pictures/"
        If wnvrsn.Text.ToString = "64" Then
            ImageControl1.InitialDirectory = "/Program Files (x86)/Email Double Encrypter/Pictures/"

        End If


        If wnvrsn.Text = "32" Then


            ' The extension is the last three characters of the chosen file, e.g. "beach.jpg"
            ' gives "SmithAnn.jpg". When no picture of that extension exists yet, the loaded image
            ' is saved under that name and the method ends.
            If ImageControl1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim imgpth As String = ImageControl1.FileName
                PictureBox1.Load(imgpth.ToString)
                Dim shpetxt As String = Microsoft.VisualBasic.Right(ImageControl1.FileName, 3)
                If File.Exists("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetxt.ToString) = False Then
                    PictureBox1.Image.Save("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetxt.ToString)
                    Exit Sub
                End If

            End If
            ' Reached after a cancelled dialog or when a picture of that name already exists.
            ' After a cancel the file name is empty, so shpetst is empty too.
            Dim shpetst As String = Microsoft.VisualBasic.Right(ImageControl1.FileName, 3)


            ' Replacing a picture works through a copy with "2" before the extension: the new file
            ' is copied there and shown in PictureBox2. The old file is deleted and rewritten from
            ' PictureBox2's image. Then both boxes are cleared and the copy is deleted. The
            ' DoEvents calls let the picture boxes repaint between steps.
            If File.Exists("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString) = True Then
                Dim oleduh As String = ImageControl1.FileName.ToString
                FileCopy(oleduh, "/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString)

                Dim nupix As String = LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString
                Dim nupixdup As String = LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString
                Application.DoEvents()

                PictureBox2.Visible = True
                PictureBox2.Load("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString)
                PictureBox1.Image = Nothing
                Application.DoEvents()

                File.Delete("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString)
                PictureBox2.Image.Save("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString)
                dlgfileBox.Text = "/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString
                Application.DoEvents()
                PictureBox2.Visible = False
                PictureBox1.Visible = True
                PictureBox1.Image = Nothing
                PictureBox2.Load("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString)
                PictureBox2.Image = Nothing
                Application.DoEvents()
                File.Delete("/Program Files/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString)
            End If

            ' dlgfileBox is set only by the replace branch above, or by the two handlers below;
            ' when it is empty, nothing is reloaded.
            If dlgfileBox.Text = "" Then
                Exit Sub
            End If
            PictureBox1.Load(dlgfileBox.Text.ToString)

        End If


        ' Same steps under the "Program Files (x86)" root. wnvrsn holds one value, so only one of
        ' the two branches shows the dialog.
        If wnvrsn.Text = "64" Then


            If ImageControl1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim imgpth As String = ImageControl1.FileName
                PictureBox1.Load(imgpth.ToString)
                Dim shpetxt As String = Microsoft.VisualBasic.Right(ImageControl1.FileName, 3)
                If File.Exists("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetxt.ToString) = False Then
                    PictureBox1.Image.Save("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetxt.ToString)
                    Exit Sub
                End If

            End If
            Dim shpetst As String = Microsoft.VisualBasic.Right(ImageControl1.FileName, 3)


            If File.Exists("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString) = True Then
                Dim oleduh As String = ImageControl1.FileName.ToString
                FileCopy(oleduh, "/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString)

                Dim nupix As String = LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString
                Dim nupixdup As String = LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString
                Application.DoEvents()

                PictureBox2.Visible = True
                PictureBox2.Load("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString)
                PictureBox1.Image = Nothing
                Application.DoEvents()

                File.Delete("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString)
                PictureBox2.Image.Save("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString)
                dlgfileBox.Text = "/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString
                Application.DoEvents()
                PictureBox2.Visible = False
                PictureBox1.Visible = True
                PictureBox1.Image = Nothing
                PictureBox2.Load("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "." & shpetst.ToString)
                PictureBox2.Image = Nothing
                Application.DoEvents()
                File.Delete("/Program Files (x86)/Email Double Encrypter/Pictures/" & LastnameTextBox.Text.ToString & FirstnameTextBox.Text & "2." & shpetst.ToString)
            End If

            If dlgfileBox.Text = "" Then
                Exit Sub
            End If
            PictureBox1.Load(dlgfileBox.Text.ToString)

        End If
    End Sub

    ''' <summary>
    ''' Clears the picture, and on OK records the chosen path in dlgfileBox. It then loads whatever
    ''' path dlgfileBox holds, so after a cancel the previous path is shown again.
    ''' </summary>
    Private Sub brwseButton_Click1(sender As System.Object, e As System.EventArgs)
        PictureBox1.Image = Nothing
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            dlgfileBox.Text = OpenFileDialog1.FileName
        End If
        PictureBox1.Load(dlgfileBox.Text.ToString)
        PictureBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps as brwseButton_Click1.
    ''' </summary>
    Private Sub brwseButton_Click2(sender As System.Object, e As System.EventArgs)
        PictureBox1.Image = Nothing
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            dlgfileBox.Text = OpenFileDialog1.FileName
        End If
        PictureBox1.Load(dlgfileBox.Text.ToString)
        PictureBox1.Visible = True


    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Dim mssge As String = "Close contacts list?"
        Dim tll As String = "Close contacts?"
        Dim style = MsgBoxStyle.YesNo
        Dim resunt = MsgBox(mssge, style, tll)
        ' Only a Yes answer closes the form; No leaves it open with its lists unchanged.
        If resunt = MsgBoxResult.Yes Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' The chosen color is applied and its red, green and blue channels go into the color boxes.
    ''' savebackcolor then stores them, so getbackcolors restores the color on the next load. Alpha
    ''' is not kept.
    ''' </summary>
    Private Sub BackcolorToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles BackcolorToolStripMenuItem.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            BackColor = ColorDialog1.Color
            colorTextBoxR.Text = ColorDialog1.Color.R
            colorTextBoxG.Text = ColorDialog1.Color.G
            colorTextBoxB.Text = ColorDialog1.Color.B
            savebackcolor()
        End If


    End Sub
    ''' <summary>
    ''' Opens the key for writing and creates it if it is missing. The channels are stored as text
    ''' values, which loadcolor converts back to integers.
    ''' </summary>
    Public Sub savebackcolor()
        Dim instgskey As RegistryKey
        instgskey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Contacts Backcolors", True)
        If instgskey Is Nothing Then
            instgskey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Contacts Backcolors")

        End If
        instgskey.SetValue("Red", colorTextBoxR.Text)
        instgskey.SetValue("Green", colorTextBoxG.Text)
        instgskey.SetValue("Blue", colorTextBoxB.Text)
        instgskey.Close()

    End Sub

    ''' <summary>
    ''' Copies the chosen pictures into the Pictures folder under their own names. fillfeelds shows
    ''' one for a contact only when its name is last name plus first name with a jpg, gif, png or
    ''' bmp extension.
    ''' </summary>
    Private Sub ImportPhotosMenuItem_Click(sender As Object, e As System.EventArgs) Handles ImportPhotosMenuItem.Click
        Dim opfildlg As New OpenFileDialog()
        opfildlg.Multiselect = True
        opfildlg.Filter = "Pictures|*.jpg;*.gif;*.png;*.bmp"
        If opfildlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim newsrce As String
                newsrce = "/Program Files/Email Double Encrypter/Pictures/"

                If wnvrsn.Text = "64" Then
                    newsrce = "/Program Files (x86)/Email Double Encrypter/Pictures/"

                End If

                For Each singlefile As String In opfildlg.FileNames
                    ' File.Copy does not overwrite, so a name already present throws. The catch
                    ' shows the message and stops, and files copied before the failure stay in
                    ' place.
                    File.Copy(singlefile, newsrce.ToString + Path.GetFileName(singlefile))
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        Else
            Exit Sub
        End If

        ' The message names the folder that matches wnvrsn, the same root the copies went to.
        If wnvrsn.Text = "32" Then

            MsgBox("Photos imported to:" & vbCr & "/Program Files/Email Double Encrypter/Pictures/")

        End If

        If wnvrsn.Text = "64" Then

            MsgBox("Photos imported to:" & vbCr & "/Program Files (x86)/Email Double Encrypter/Pictures/")

        End If

    End Sub

    ''' <summary>
    ''' Clears each TextBox placed directly on the form. wndwtest runs afterwards so wnvrsn holds
    ''' "32" or "64" again even if the loop blanked it. The selection of -1 makes
    ''' ListBox1_SelectedIndexChanged return early, so the cleared fields stay empty.
    ''' </summary>
    Private Sub nwcontctMenuItem_Click(sender As Object, e As System.EventArgs) Handles nwcontctMenuItem.Click

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Text = String.Empty
            End If
        Next
        wndwtest()
        TextBox1.Focus()
        ListBox1.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Same steps as nwcontctMenuItem_Click, started from the button instead of the menu.
    ''' </summary>
    Private Sub nwcntctButton_Click(sender As Object, e As System.EventArgs) Handles nwcntctButton.Click

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Text = String.Empty
            End If
        Next
        wndwtest()
        TextBox1.Focus()
        ListBox1.SelectedIndex = -1
    End Sub
End Class
