Imports System.IO
Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the editor text as a plain .txt file, then packs that one file into a same-named .zip
    ''' beside it with AES-256 and the password box's text. It appends the zip path, password and
    ''' time to the history box and rewrites the log file from that box. unzpassMenuItem_Click
    ''' reverses it using the same password box.
    ''' </summary>
    Private Sub SavzipasMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SavzipasMenuItem.Click
        ' Nothing runs unless paidbox is checked. An empty editor is refused before any dialog
        ' opens, so no empty text file or zip is made.
        If Me.paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Return
        End If
        If RichTextBox1.Text = "" Then
            MsgBox("Message body not found!", MsgBoxStyle.Exclamation)
            Return
        End If
        ' Cleared up front so that a cancelled dialog leaves the box empty rather than showing an
        ' earlier save.
        savfleTextBox.Text = ""
        Dim fDialog As New SaveFileDialog
        Dim Path As String = "/Program Files/Email Double Encrypter/Files/"
        fDialog.InitialDirectory = Path
        fDialog.FileName = ""
        fDialog.Filter = "Text Files|*.txt"
        ' Dialog1 must close with OK before the save dialog appears. Any other result ends the
        ' handler with nothing written.
        If Dialog1.ShowDialog = DialogResult.OK Then
            Dialog1.TextBox1.Focus()
            If fDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                savfleTextBox.Text = fDialog.FileName
                ' The text is saved without formatting, so the zip holds plain text only, which
                ' the unzip handler reloads with the same stream type.
                RichTextBox1.SaveFile(fDialog.FileName, RichTextBoxStreamType.PlainText)
                System.Windows.Forms.Application.DoEvents()
                Dim r As String
                Dim pathset As Integer
                Dim path4 As Integer
                Dim i As Integer
                Dim v As String
                ' Splits the chosen path at its last separator. For "C:\Docs\note.txt", pathset is
                ' 8, the length is 16 and path4 is 8. Right gives "note.txt", v becomes "note" and
                ' pathname becomes "C:\Docs\", a folder ending in its separator.
                pathset = InStrRev(fDialog.FileName, IO.Path.DirectorySeparatorChar, , Microsoft.VisualBasic.CompareMethod.Binary)
                i = Len(fDialog.FileName.ToString())
                path4 = i - pathset
                r = Microsoft.VisualBasic.Right(fDialog.FileName.ToString(), path4).ToString()
                v = IO.Path.GetFileNameWithoutExtension(r)
                Dim pathname As String = ""
                pathname = Microsoft.VisualBasic.Left(fDialog.FileName, pathset)
                ' Save below uses only a bare file name, which resolves against the current
                ' directory. Changing into the text file's folder is what puts the zip next to it;
                ' moving or removing this call moves the zip.
                ChDir(pathname)
                Dim q As String = pathname
                ' Full zip path, used only for the history entry and the message. In the example
                ' it is "C:\Docs\note.zip", which matches where Save writes because of the
                ' directory change above.
                Dim sourcefile As String = pathname & v & ".zip"
                Using i0 As ZipFile = New ZipFile
                    ' Password and Encryption are set on the archive before AddFile, so the added
                    ' entry is written with them. Setting them after AddFile would change the
                    ' order the library sees them in.
                    i0.Password = savdpasswordTextBox.Text.ToString
                    i0.Encryption = EncryptionAlgorithm.WinZipAes256
                    ' The empty directory argument stores the entry at the archive root under its
                    ' bare name ("note.txt"). The unzip handler relies on this when it joins the
                    ' zip's folder with the entry name to find the extracted file.
                    i0.AddFile(fDialog.FileName, "")
                    i0.Save(v.ToString & ".zip")
                    ' Each save appends one entry: the zip path, the password in clear and the
                    ' current time, ended by a carriage return. The history box is the only
                    ' in-memory record and the source the log is rebuilt from.
                    Me.hstryRichTextBox.Text = hstryRichTextBox.Text + " File = " + sourcefile.ToString + "  Password = " + savdpasswordTextBox.Text.ToString + " " + Date.Now.ToString + vbCr
                    ' A new StreamWriter on an existing file overwrites it, so the log is
                    ' rewritten from the whole history box each time rather than appended to. The
                    ' log therefore always mirrors the box, including anything cleared from it.
                    Dim writer As StreamWriter = New StreamWriter(("/Program Files/Email Double Encrypter/File.log"))
                    Dim line As String
                    For Each line In hstryRichTextBox.Lines
                        writer.WriteLine(line.ToString)
                    Next line
                    writer.Close()
                End Using
                ' Shows the password and the zip name once more, since the archive cannot be
                ' opened without that exact text in the password box.
                MsgBox("Current text saved and zipped with password:" + savdpasswordTextBox.Text + vbCr + sourcefile.ToString + vbCr + "Remember to save password:" + savdpasswordTextBox.Text + " for: " + v + ".zip")


            End If
        End If

    End Sub

    ''' <summary>
    ''' Extracts every entry whose name contains ".txt" from a chosen zip into the zip's own folder
    ''' and loads it into the editor. It uses the current password box text as the key.
    ''' </summary>
    Private Sub unzpassMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles unzpassMenuItem.Click
        Dim op As New OpenFileDialog
        op.InitialDirectory = "/Program Files/Email Double Encrypter/Files/"
        op.Filter = "Zip Files|*.Zip"
        op.FileName = ""
        ' Dialog1 comes first. Cancel stops here with a message, while OK goes on to the file
        ' picker. Any other result skips both branches and still reaches the completion message at
        ' the end.
        Dim answer As DialogResult = Dialog1.ShowDialog
        If answer = DialogResult.Cancel Then
            MsgBox("Operation cancelled.", MsgBoxStyle.Information)
            Return
        End If
        If answer = DialogResult.OK Then
            If op.ShowDialog = DialogResult.OK Then
                Try
                    Dim pathset As Integer
                    ' Same split as in the save handler. For "C:\Docs\note.zip", path becomes
                    ' "C:\Docs\", with its trailing separator, so path + entry name forms a valid
                    ' file path.
                    pathset = InStrRev(op.FileName, IO.Path.DirectorySeparatorChar, , Microsoft.VisualBasic.CompareMethod.Binary)
                    Dim i As Integer
                    Dim path As String
                    i = Len(op.FileName.ToString())
                    path = Microsoft.VisualBasic.Left(op.FileName, pathset)
                    ' ZipFile.Read opens the archive, and the Using block disposes it even when an
                    ' extraction throws and control jumps to the Catch.
                    Using Zip As ZipFile = ZipFile.Read(op.FileName)
                        Dim zed As ZipEntry
                        Dim l As String
                        System.Windows.Forms.Application.DoEvents()
                        For Each zed In Zip
                            l = zed.FileName.ToString
                            ' Contains matches ".txt" anywhere in the entry name, not only as the
                            ' extension. When several entries match, each one is extracted and
                            ' loaded in turn, so the editor ends with the last one.
                            If zed.FileName.Contains(".txt") Then
                                ' The password is applied per entry at extraction time. A wrong or
                                ' empty password makes this call throw, which the Catch reports
                                ' before returning.
                                zed.ExtractWithPassword(path, savdpasswordTextBox.Text.ToString)
                                System.Windows.Forms.Application.DoEvents()
                                ' Loads from the extracted copy on disk, so the entry name must be
                                ' exactly as stored. Root-level entries from the save handler give
                                ' "C:\Docs\note.txt".
                                RichTextBox1.LoadFile(path + l, RichTextBoxStreamType.PlainText)
                            End If
                        Next
                    End Using
                Catch ex As Exception
                    ' Any failure while reading, extracting or loading ends up here. It shows the
                    ' exception text and returns before the completion message.
                    MsgBox(ex.Message.ToString)
                    Err.Clear()
                    Return
                End Try
            Else
                MsgBox("Operation cancelled.", MsgBoxStyle.Information)
                Return
            End If
        End If
        ' Reached after a successful extraction, and also when Dialog1 returned a result other
        ' than OK or Cancel.
        Application.DoEvents()
        MsgBox("Unzip operation complete!", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim Message, Title As String
        Dim MyValue As MsgBoxResult
        Message = "Do you want to exit now?"
        Title = "Exit Now?"
        Dim style As MsgBoxStyle
        style = MsgBoxStyle.YesNo
        ' Yes ends the process through the End statement, which stops execution at once without
        ' raising the form's closing events. No simply returns.
        MyValue = MsgBox(Message, style, Title)
        If MyValue = MsgBoxResult.Yes Then
            End
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Swaps the editor out for the history box, refusing when there is no history yet so an empty
    ''' box is never shown.
    ''' </summary>
    Private Sub VueHistoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VueHistoryToolStripMenuItem.Click
        If hstryRichTextBox.Text = "" Then
            MsgBox("Zip history is empty.")
            Return
        End If
        RichTextBox1.Visible = False
        hstryRichTextBox.Visible = True
        hstryRichTextBox.Visible = True
    End Sub

    ''' <summary>
    ''' Returns to the message editor by reversing the visibility swap. The history text itself is
    ''' kept.
    ''' </summary>
    Private Sub HidhistryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HidhistryToolStripMenuItem.Click
        hstryRichTextBox.Visible = False
        RichTextBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Same swap back to the editor as HidhistryToolStripMenuItem_Click, for another menu item.
    ''' </summary>
    Private Sub HdHistoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HdHistoryToolStripMenuItem.Click
        hstryRichTextBox.Visible = False
        RichTextBox1.Visible = True
    End Sub
    ''' <summary>
    ''' Has no Handles clause. When called, it empties only the history box and makes it visible,
    ''' leaving the log file on disk as it is.
    ''' </summary>
    Private Sub ClearHistoryView(ByVal sender As Object, ByVal e As System.EventArgs)

        hstryRichTextBox.Visible = True
        hstryRichTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the saved-password history from memory and from disk after a Yes/No confirmation.
    ''' </summary>
    Private Sub CleerHistoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CleerHistoryToolStripMenuItem.Click
        Dim Message, Title As String
        Dim MyValue As MsgBoxResult
        Message = "Are you sure want to clear your" + vbCr + _
            "record of saved passwords?" + vbCr + _
            "This will make it impossible" + vbCr + _
            "to access any zip files that" + vbCr + _
            "require a password to access."
        Title = "Delete Password History?"
        Dim style As MsgBoxStyle
        style = MsgBoxStyle.YesNo
        MyValue = MsgBox(Message, style, Title)
        If MyValue = MsgBoxResult.Yes Then
            ' Both the box and the log file must go. The save handler rewrites the log from the
            ' box, so emptying only the box would leave the old log until the next save.
            hstryRichTextBox.Text = ""
            If System.IO.File.Exists("/Program Files/Email Double Encrypter/File.log") Then
                System.IO.File.Delete("/Program Files/Email Double Encrypter/File.log")
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Forwards to savzpMenuItem2, a different item from this one, by raising its Click.
    ''' </summary>
    Private Sub savzipMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles savzipMenuItem2.Click
        Me.savzpMenuItem2.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to SavzipasMenuItem, so the registration check and the full save-and-zip flow run
    ''' there.
    ''' </summary>
    Private Sub savzippassMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles savzippassMenuItem3.Click
        Me.SavzipasMenuItem.PerformClick()
    End Sub


    ''' <summary>
    ''' Raises the decrypt button's Click so the menu and the button share one handler.
    ''' </summary>
    Private Sub dcryptToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dcryptToolStripMenuItem2.Click
        Me.DeecryptButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Raises the encrypt button's Click so the menu and the button share one handler.
    ''' </summary>
    Private Sub ncrypToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ncrypToolStripMenuItem2.Click
        Me.encryptButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Puts the chosen file path into the first empty of five attachment boxes and makes that box
    ''' visible. With all five filled, the selection is dropped without any message.
    ''' </summary>
    Private Sub atchfleMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles atchfleMenuItem.Click
        OpenFileDialog1.InitialDirectory = "/Program Files/Email Double Encrypter/Files"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The ElseIf chain fills the boxes strictly in order 1 to 5. A box emptied elsewhere
            ' is refilled before any later box.
            If attachTextBox1.Text = "" Then
                attachTextBox1.Text = OpenFileDialog1.FileName
                attachTextBox1.Visible = True
            ElseIf attachTextBox2.Text = "" Then
                attachTextBox2.Text = OpenFileDialog1.FileName
                attachTextBox2.Visible = True
            ElseIf attachTextBox3.Text = "" Then
                attachTextBox3.Text = OpenFileDialog1.FileName
                attachTextBox3.Visible = True

            ElseIf attachTextBox4.Text = "" Then
                attachTextBox4.Text = OpenFileDialog1.FileName
                attachTextBox4.Visible = True

            ElseIf attachTextBox5.Text = "" Then
                attachTextBox5.Text = OpenFileDialog1.FileName
                attachTextBox5.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same five-slot attachment fill as atchfleMenuItem_Click, but gated behind the paidbox
    ''' registration check.
    ''' </summary>
    Private Sub atchfileToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles atchfileToolStripMenuItem2.Click
        If Me.paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access ths feature.", MsgBoxStyle.Information)
            Return
        End If
        OpenFileDialog1.InitialDirectory = "/Program Files/Email Double Encrypter/Files"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If attachTextBox1.Text = "" Then
                attachTextBox1.Text = OpenFileDialog1.FileName
                attachTextBox1.Visible = True
            ElseIf attachTextBox2.Text = "" Then
                attachTextBox2.Text = OpenFileDialog1.FileName
                attachTextBox2.Visible = True
            ElseIf attachTextBox3.Text = "" Then
                attachTextBox3.Text = OpenFileDialog1.FileName
                attachTextBox3.Visible = True
            ElseIf attachTextBox4.Text = "" Then
                attachTextBox4.Text = OpenFileDialog1.FileName
                attachTextBox4.Visible = True
            ElseIf attachTextBox5.Text = "" Then
                attachTextBox5.Text = OpenFileDialog1.FileName
                attachTextBox5.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same confirmation and clearing as CleerHistoryToolStripMenuItem_Click, for another menu
    ''' item.
    ''' </summary>
    Private Sub ClrHistoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClrHistoryToolStripMenuItem.Click
        Dim Message, Title As String
        Dim MyValue As MsgBoxResult
        Message = "Are you sure want to clear your" + vbCr + _
            "record of saved passwords?" + vbCr + _
            "This will make it impossible" + vbCr + _
            "to access any zip files that" + vbCr + _
            "require a password to access."
        Title = "Delete Password History?"
        Dim style As MsgBoxStyle
        style = MsgBoxStyle.YesNo
        MyValue = MsgBox(Message, style, Title)
        If MyValue = MsgBoxResult.Yes Then
            hstryRichTextBox.Text = ""
            If System.IO.File.Exists("/Program Files/Email Double Encrypter/File.log") Then
                System.IO.File.Delete("/Program Files/Email Double Encrypter/File.log")
            End If
            hstryRichTextBox.Text = ""

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Shows the message editor and hides the history box.
    ''' </summary>
    Private Sub VueMessageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VueMessageToolStripMenuItem.Click
        hstryRichTextBox.Visible = False
        RichTextBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Same empty-history check and swap as VueHistoryToolStripMenuItem_Click, for another menu
    ''' item.
    ''' </summary>
    Private Sub ViwHstryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViwHstryToolStripMenuItem.Click
        If hstryRichTextBox.Text = "" Then
            MsgBox("Zip history is empty.")
            Return
        End If
        RichTextBox1.Visible = False
        hstryRichTextBox.Visible = True
    End Sub

    ''' <summary>
    ''' Shows the message editor and hides the history box, like VueMessageToolStripMenuItem_Click.
    ''' </summary>
    Private Sub VwMessgeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VwMessgeToolStripMenuItem.Click
        hstryRichTextBox.Visible = False
        RichTextBox1.Visible = True
    End Sub
    ''' <summary>
    ''' Creates a new Zhelp instance and shows it modelessly, so each click opens another window
    ''' while the main form stays usable.
    ''' </summary>
    Private Sub HelpToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem3.Click
        Dim br As New Zhelp
        br.Show()
    End Sub

    ''' <summary>
    ''' Applies a picked colour to the whole message rather than the current selection. After the
    ''' call the selection covers all the text.
    ''' </summary>
    Private Sub txtcolrPictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcolrPictureBox.Click
        Dim Cdialog As ColorDialog = New ColorDialog()
        If (Cdialog.ShowDialog() = DialogResult.OK) Then
            ' SelectAll first, because SelectionColor changes only the selected range.
            RichTextBox1.SelectAll()
            RichTextBox1.SelectionColor = Cdialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Applies a picked font to the whole message, leaving all the text selected. Any per-run bold,
    ''' italic or underline styling is replaced by the dialog's font.
    ''' </summary>
    Private Sub fnttPictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fnttPictureBox.Click
        Dim FontD As FontDialog = New FontDialog()
        If (FontD.ShowDialog() = DialogResult.OK) Then
            RichTextBox1.SelectAll()
            RichTextBox1.SelectionFont = FontD.Font
        End If
    End Sub
    ''' <summary>
    ''' Toggles Bold on the current selection only, keeping its other style flags and its font
    ''' family and size.
    ''' </summary>
    Private Sub BoldLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoldLabel.Click
        ' SelectionFont is Nothing when the selection spans more than one font, and then nothing
        ' changes.
        If RichTextBox1.SelectionFont IsNot Nothing Then
            Dim currentFont As System.Drawing.Font = RichTextBox1.SelectionFont
            ' Style.ToString lists set flags in enum order: Bold, Italic, Underline, Strikeout, or
            ' "Regular" for none. Every branch equals the style with Bold flipped. For example,
            ' "Italic, Underline" becomes Bold Or Italic Or Underline. Any edit must keep that
            ' equality.
            If RichTextBox1.SelectionFont.Style.ToString = "Bold" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Underline, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Underline Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Regular" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Underline)
            Else
                ' Catches combinations the list does not name by flipping Bold directly.
                ' "Underline, Strikeout" is 4 Or 8 = 12, and 12 Xor 1 = 13, which is Bold Or
                ' Underline Or Strikeout.
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style Xor FontStyle.Bold)
                Application.DoEvents()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles Italic on the current selection, keeping its other flags and its family and size. It
    ''' does nothing when the selection mixes fonts.
    ''' </summary>
    Private Sub ItlicLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItlicLabel.Click
        If RichTextBox1.SelectionFont IsNot Nothing Then
            Dim currentFont As System.Drawing.Font = RichTextBox1.SelectionFont
            ' Each named case equals the style with Italic flipped. For example, "Bold, Underline"
            ' becomes Bold Or Italic Or Underline. Unlisted strings such as "Bold, Strikeout" fall
            ' to the Xor below.
            If RichTextBox1.SelectionFont.Style.ToString = "Bold" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Regular" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Underline)
            Else
                ' The general toggle. "Bold, Strikeout" is 1 Or 8 = 9, and 9 Xor 2 = 11, which is
                ' Bold Or Italic Or Strikeout.
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style Xor FontStyle.Italic)
                Application.DoEvents()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles Underline on the current selection, keeping its other flags and its family and size.
    ''' It does nothing when SelectionFont is Nothing.
    ''' </summary>
    Private Sub UdrlineLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UdrlineLabel.Click
        If RichTextBox1.SelectionFont IsNot Nothing Then
            Dim currentFont As System.Drawing.Font = RichTextBox1.SelectionFont
            ' Each named case equals the style with Underline flipped. For example, "Bold, Italic,
            ' Strikeout" becomes all four flags and "Underline" becomes Regular.
            If RichTextBox1.SelectionFont.Style.ToString = "Bold" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Bold, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Italic, Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Regular" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Underline)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Strikeout" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Underline Or FontStyle.Strikeout)
            ElseIf RichTextBox1.SelectionFont.Style.ToString = "Underline" Then
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
            Else
                ' Covers any style string the list does not name. "Underline, Strikeout" is 12,
                ' and 12 Xor 4 = 8, which leaves Strikeout only.
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style Xor FontStyle.Underline)
                Application.DoEvents()
            End If
        End If
    End Sub
End Class
