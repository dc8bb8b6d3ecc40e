Imports System.Drawing
Imports Microsoft.Win32

''' <summary>
''' Being in the Program collection makes xUnit run these tests one after another with the other
''' classes in that collection, since all of them drive the same main form and install folder.
''' </summary>
<Collection("Program")>
Public Class ContactsTests
    ''' <summary>
    ''' Contact files are kept here and named last name then first name, so Bob Adams is stored as
    ''' AdamsBob.txt.
    ''' </summary>
    Private ReadOnly folder As String = Install & "Contacts/"

    ''' <summary>
    ''' Clicks the main form's Contacts menu item, then returns the Contacts window that this opens.
    ''' </summary>
    Private Function OpenContacts() As Contacts
        Run(Sub() Main.ContactsToolStripMenuItem.PerformClick())
        Return OpenForm(Of Contacts)()
    End Function

    ''' <summary>
    ''' Returns the display names in ListBox1, such as "Bob Adams", as plain strings.
    ''' </summary>
    Private Shared Function Names(ByVal list As Contacts) As String()
        Return Read(Function() list.ListBox1.Items.Cast(Of String)().ToArray())
    End Function

    ''' <summary>
    ''' IndexOf returns -1 for a name that isn't listed, and setting SelectedIndex to -1 clears the
    ''' selection instead of failing.
    ''' </summary>
    Private Shared Sub Pick(ByVal list As Contacts, ByVal name As String)
        Run(Sub() list.ListBox1.SelectedIndex = list.ListBox1.Items.IndexOf(name))
    End Sub

    ''' <summary>
    ''' Saves a blank 4 by 4 PNG into the Files folder and returns its path, so the browse and
    ''' import dialogs have a real image to pick.
    ''' </summary>
    Private Shared Function Picture(ByVal name As String) As String
        Dim path As String = Install & "Files/" & name
        Using photo As New Bitmap(4, 4)
            photo.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    <Fact>
    Public Sub AddContactChecksItsFieldsAndFeedsTheRecipientSuggestions()
        ' Starts without a saved Bob Adams, so the first add really creates the file; File.Delete
        ' does nothing when the file is absent.
        File.Delete(folder & "AdamsBob.txt")
        Dim list As Contacts = OpenContacts()
        ' Clicks Add and returns the text of the first dialog, answered with OK; the steps below
        ' fill one field at a time, so each refusal names the next check in order.
        Dim add As Func(Of String) = Function() Answers(Sub() list.adcontactButton.PerformClick(), "OK")(0)
        Assert.Equal("First name field is required.", add())
        Run(Sub() list.FirstnameTextBox.Text = "Bob")
        Assert.Contains("Middle name or initial is", add())
        Run(Sub() list.mddlenameTextBox.Text = "-")
        Assert.Equal("Last name field is required.", add())
        Run(Sub() list.LastnameTextBox.Text = "Adams")
        Assert.Equal("Email address is required.", add())
        ' This address has a dot but no @; the next one has an @ but no dot, so each email check
        ' is reached on its own.
        Run(Sub() list.emailTextBox.Text = "bob.example.com")
        Assert.Equal("Missing @ in email address!", add())
        Run(Sub() list.emailTextBox.Text = "bob@example")
        Assert.Equal("Missing dot(.) in email address!", add())

        Run(Sub()
                list.emailTextBox.Text = "bob@example.com"
                list.CityTextBox.Text = "Boston"
                list.adcontactButton.PerformClick()
            End Sub)
        Assert.Equal({"", "Bob", "-", "Adams", "", "Boston", "", "", "", "", "bob@example.com"}, File.ReadAllLines(folder & "AdamsBob.txt"))
        Assert.Contains("Bob Adams", Names(list))
        ' The saved email also appears in the main form's contact list.
        Assert.Contains("bob@example.com", Read(Function() Main.cntctsListBox.Items.Cast(Of String)().ToArray()))
        ' Saving the same name again keeps the name and path lists the same length.
        Run(Sub() list.adcontactButton.PerformClick())
        ' If a second save added a name without its path, or the reverse, these two counts would
        ' differ.
        Assert.Equal(Read(Function() list.ListBox1.Items.Count), Read(Function() list.ListBox2.Items.Count))
        Run(Sub() list.Close())

        ' The next start reads the saved contacts into the recipient box's suggestions.
        Run(Sub() Main.lodcotacts())
        ' lodcotacts reads the contact files again, so the saved email is offered as a recipient
        ' suggestion.
        Assert.Contains("bob@example.com", Read(Function() Main.RecipientTextBox.AutoCompleteCustomSource.Cast(Of String)().ToArray()))
    End Sub

    <Fact>
    Public Sub PickEditRemoveAndNewContactWorkOnTheContactPicked()
        ' Writes the contact straight to disk with company Northwind, which the list must then
        ' read back.
        File.WriteAllLines(folder & "AdamsBob.txt", {"Northwind", "Bob", "-", "Adams", "", "Boston", "", "", "", "", "bob@example.com"})
        Picture("LeeAnn.png")
        ' Puts a photo in Pictures, named like a contact file, for Ann Lee to show.
        File.Copy(Install & "Files/LeeAnn.png", Install & "Pictures/LeeAnn.png", True)
        Dim list As Contacts = OpenContacts()
        ' Sorting the names keeps the check from depending on the order the list loads its files
        ' in.
        Assert.Equal({"Ann Lee", "Bob Adams"}, Names(list).OrderBy(Function(n) n))

        ' Reads the company, first name, last name and email fields in that order.
        Dim shown As Func(Of String()) = Function() {list.TextBox1.Text, list.FirstnameTextBox.Text, list.LastnameTextBox.Text, list.emailTextBox.Text}
        Dim photoShown As Func(Of Boolean) = Function() list.PictureBox1.Visible AndAlso list.PictureBox1.Image IsNot Nothing
        Pick(list, "Ann Lee")
        Assert.Equal({"Acme", "Ann", "Lee", "ann@example.com"}, Read(shown))
        Assert.True(Read(photoShown))
        Pick(list, "Bob Adams")
        Assert.Equal({"Northwind", "Bob", "Adams", "bob@example.com"}, Read(shown))

        ' Changes only the city, then saves with Edit.
        Run(Sub()
                list.CityTextBox.Text = "Denver"
                list.edtMenuItem.PerformClick()
            End Sub)
        Assert.Equal({"Northwind", "Denver"}, File.ReadAllLines(folder & "AdamsBob.txt").Where(Function(line, i) i = 0 OrElse i = 5))
        ' Editing replaces the entry rather than adding a second Bob Adams.
        Assert.Single(Names(list), "Bob Adams")

        Pick(list, "Bob Adams")
        ' An edit that would be refused leaves the contact as it was.
        Run(Sub() list.emailTextBox.Text = "")
        Assert.Equal({"Email address is required."}, Answers(Sub() list.edtMenuItem.PerformClick(), "OK"))
        ' The refused edit left the file in place.
        Assert.True(File.Exists(folder & "AdamsBob.txt"))
        Assert.Single(Names(list), "Bob Adams")
        ' Remove deletes only the picked contact's file; the next checks show that Ann Lee's file
        ' and entry remain.
        Run(Sub() list.RemoveToolStripMenuItem.PerformClick())
        Assert.False(File.Exists(folder & "AdamsBob.txt"))
        Assert.True(File.Exists(folder & "LeeAnn.txt"))
        Assert.Equal({"Ann Lee"}, Names(list))
        Assert.Equal({"You must select a contact first!"}, Answers(Sub() list.RemoveToolStripMenuItem.PerformClick(), "OK"))

        Pick(list, "Ann Lee")
        ' New Contact clears the fields and the selection; picking Ann Lee again shows that her
        ' photo still loads.
        Run(Sub() list.nwcontctMenuItem.PerformClick())
        Assert.Equal({"", "", ""}, Read(Function() {list.FirstnameTextBox.Text, list.LastnameTextBox.Text, list.emailTextBox.Text}))
        Assert.Equal(-1, Read(Function() list.ListBox1.SelectedIndex))
        Pick(list, "Ann Lee")
        Assert.True(Read(photoShown))
        Run(Sub() list.nwcntctButton.PerformClick())
        Assert.Equal("", Read(Function() list.FirstnameTextBox.Text))
        Pick(list, "Ann Lee")
        Assert.True(Read(photoShown))

        ' Closing asks first, and the answer Yes closes the window.
        Assert.Equal({"Close contacts list?"}, Answers(Sub() list.CloseToolStripMenuItem.PerformClick(), "Yes"))
        Assert.Null(OpenForm(Of Contacts)())
    End Sub

    <Fact>
    Public Sub PhotoIsPaidImportPhotosAndBackcolorAreKept()
        Dim photo As String = Picture("cat.png")
        Dim list As Contacts = OpenContacts()
        Run(Sub()
                list.FirstnameTextBox.Text = "Cat"
                list.LastnameTextBox.Text = "Cole"
            End Sub)
        ' The Open dialog is answered with the photo, which is copied to Pictures under the
        ' last-then-first name set above, so "Cole" and "Cat" give ColeCat.png.
        Paid(Sub() list.brwseButton.PerformClick(), {"Open", photo})
        Assert.True(File.Exists(Install & "Pictures/ColeCat.png"))

        ' Begin starts the import without waiting, so the test can answer its Open dialog and its
        ' result message before Finish waits for it to end.
        Dim importing As IAsyncResult = Begin(Sub() list.ImportPhotosMenuItem.PerformClick())
        Answer("Open", photo)
        Assert.Contains("Photos imported to:", Answer("OK"))
        Finish(importing)
        ' Imported photos keep their own file name.
        Assert.True(File.Exists(Install & "Pictures/cat.png"))

        ' Accepting the colour dialog with OK stores black, so Red, Green and Blue are each 0.
        Answers(Sub() list.BackcolorToolStripMenuItem.PerformClick(), "OK")
        Dim colours As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Email Double Encrypter\\Contacts Backcolors")
        Assert.Equal({"0", "0", "0"}, {"Red", "Green", "Blue"}.Select(Function(c) colours.GetValue(c).ToString))
        Run(Sub() list.Close())
        ' Reopening the window shows that the stored colour is read back in.
        list = OpenContacts()
        Assert.Equal(Color.Black.ToArgb, Read(Function() list.BackColor.ToArgb))
        Run(Sub() list.Close())
    End Sub
End Class
