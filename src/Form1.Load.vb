Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.IO
Imports Ionic.Zip
Imports System.Security.AccessControl

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private r As System.Windows.Forms.TextBox
    Friend WithEvents txtcolrPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents fnttPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents BoldLabel As System.Windows.Forms.Label
    Friend WithEvents ItlicLabel As System.Windows.Forms.Label
    Friend WithEvents UdrlineLabel As System.Windows.Forms.Label
    Friend WithEvents planeLabel As System.Windows.Forms.Label
    Friend WithEvents psswrdLabel As System.Windows.Forms.Label
    Friend WithEvents PawsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents BackcolrToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtclrToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents fntToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents bldToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents italcToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents undrlneToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents planeToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents shwpasswrdToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HdPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents sndbythedatMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msgssndateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents flderscntListBox As System.Windows.Forms.ListBox
    Friend WithEvents nwmsgeButton As System.Windows.Forms.Button
    Friend WithEvents encryptToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents decryptToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents nwmsgToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents SndmailToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents msgcntTextBox As System.Windows.Forms.TextBox
    Friend WithEvents msgstosenddatListBox As System.Windows.Forms.ListBox
    Friend WithEvents msgstosendfldrListBox As System.Windows.Forms.ListBox
    Friend WithEvents msgstosendtimeListBox As System.Windows.Forms.ListBox
    Friend WithEvents sndTimer As System.Windows.Forms.Timer
    Friend WithEvents SndTime As System.Windows.Forms.TextBox
    Friend WithEvents attachTextBox5a As System.Windows.Forms.TextBox
    Friend WithEvents attachTextBox4a As System.Windows.Forms.TextBox
    Friend WithEvents attachTextBox3a As System.Windows.Forms.TextBox
    Friend WithEvents attachTextBox2a As System.Windows.Forms.TextBox
    Friend WithEvents attachTextBox1a As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox1a As System.Windows.Forms.RichTextBox
    Friend WithEvents RecipientTextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents SubjectTextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents attach1Label As System.Windows.Forms.Label
    Friend WithEvents attach5Label As System.Windows.Forms.Label
    Friend WithEvents attach4Label As System.Windows.Forms.Label
    Friend WithEvents attach3Label As System.Windows.Forms.Label
    Friend WithEvents attach2Label As System.Windows.Forms.Label
    Friend WithEvents UnlockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents localregval As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds "32" or "64", set by wndwtest from the startup path. Every install-folder path in
    ''' these handlers is chosen by comparing against it, so wndwtest must run before any of them.
    ''' </summary>
    Friend WithEvents wnvrsn As System.Windows.Forms.TextBox

  '      PROCEDURES


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure to start the browser is ignored here, and On Error GoTo 0 then restores
        ' normal error handling so later failures in Load are not hidden.
        On Error Resume Next
        System.Diagnostics.Process.Start("https://www.amazon.com/b?_encoding=UTF8&tag=YOUR_AFFILIATE_TAG&linkCode=ur2&linkId=YOUR_LINK_ID&camp=1789&creative=9325&node=172282")
        On Error GoTo 0

        ' The order matters: wndwtest sets wnvrsn first, and stprrmissions, loddalivries and every
        ' loader below pick their folder from it.
        wndwtest()
        stprrmissions()
        loddalivries()

        'gets today's date and places it in the date box
        Dim i As Integer
        ' Today's string carries a time part after the first space, and Left keeps only the text
        ' before it. For example, if the first space is the 10th character, i becomes 9 and the
        ' nine date characters are kept. With no space, i becomes -1 and Left throws.
        Dim todaysdate As String = Today.Date.ToString
        i = InStr(todaysdate, " ")
        i = i - 1
        msgssndateTextBox.Text = Microsoft.VisualBasic.Left(todaysdate, i).ToString

        getdefaultemail()
        getemailusername()
        getemailpassword()
        getemailserverhost()
        lodcotacts()
        ' The path starts with a slash, so it resolves against the root of the current drive. The
        ' 32-bit path stays in use for any wnvrsn value other than "64".
        Dim crdntldirectory As String = "/Program Files/Email Double Encrypter/crdntl.txt"
        If wnvrsn.Text = "64" Then
            crdntldirectory = "/Program Files (x86)/Email Double Encrypter/crdntl.txt"
        End If

        If Not File.Exists(crdntldirectory) Then
            ' The stream is opened with Create and closed at once, which only creates an empty
            ' credentials file. This fails if the install folder itself is missing.
            Dim fiel As New FileStream(crdntldirectory, FileMode.Create)
            fiel.Close()
        End If


        ' History is loaded only when File.log exists, because lodhistory opens the file without
        ' checking for it.
        If wnvrsn.Text = "32" Then
            If File.Exists("/Program Files/Email Double Encrypter/File.log") Then
                lodhistory()
            End If
        End If
        If wnvrsn.Text = "64" Then
            If File.Exists("/Program Files (x86)/Email Double Encrypter/File.log") Then
                lodhistory()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Grants the built-in Users group full control of the install folder, inherited by its
    ''' subfolders and files, so the Files, Delivery and Contacts folders used later are writable by
    ''' the logged-on user. Because of On Error Resume Next, any failure, such as lacking rights to
    ''' change the folder's access rules, is silently skipped and loading continues.
    ''' </summary>
    Sub stprrmissions()
        On Error Resume Next
        Dim installationpath As String = "/Program Files/Email Double Encrypter"
        If wnvrsn.Text.ToString = "64" Then installationpath = "/Program Files (x86)/Email Double Encrypter"
        Dim DI As DirectoryInfo = New DirectoryInfo(installationpath.ToString)
        ' Reads all existing sections of the folder's security, so the new rule is added to the
        ' current rules rather than replacing them when SetAccessControl writes them back.
        Dim DS As New DirectorySecurity(installationpath, AccessControlSections.All)
        DS.AddAccessRule(New FileSystemAccessRule("Users", FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))
        DI.SetAccessControl(DS)
    End Sub

    ''' <summary>
    ''' Treats a startup path containing "x86" as the 64-bit layout. The Contains result becomes the
    ''' string "True" or "False", which the If converts back to a Boolean.
    ''' </summary>
    Sub wndwtest()
        Dim strtplctn As String = Application.StartupPath.ToString()
        If strtplctn.ToString.Contains("x86").ToString Then
            wnvrsn.Text = "64"

        Else
            wnvrsn.Text = "32"
        End If

    End Sub

    ''' <summary>
    ''' Expects Delivery\&lt;date folder&gt;\&lt;send folder&gt;\time.txt. Each date folder name,
    ''' with dashes turned into slashes, is added to the date list, and the first line of time.txt
    ''' is added to the time list. Each send folder path is added to the folder list. Afterward,
    ''' today's entries are counted into msgcntTextBox.
    ''' </summary>
    Sub loddalivries()
        'Variables used 
        Dim nowdateday As String
        Dim directories As System.Array
        Dim ofserroor As String
        Dim directori As String
        Dim a, maxday As Integer
        Dim daywrk As String
        Dim dirlen As Integer
        Dim filename As String
        Dim filenames As System.Array
        Dim sntimearray As System.Array

        Dim Deliveries As String = "/Program Files/Email Double Encrypter/Delivery"
        If wnvrsn.Text = "64" Then Deliveries = "/Program Files (x86)/Email Double Encrypter/Delivery"
        'loads the date folders into msgstosenddate listbox

        directories = System.IO.Directory.GetDirectories(Deliveries.ToString)
        'lets check and see if it has any sub directories

        a = 0
        maxday = 0
        For Each directori In directories
            a += 1
            If a = 0 Then
                Exit Sub
            End If
            daywrk = directori
            ' Keeps only the last path segment. For example, "C:\D\x-y" has length 8 and its last
            ' separator at 4, so dirlen is 4 and Right gives "x-y", which Replace turns into
            ' "x/y".
            maxday = InStrRev(daywrk, IO.Path.DirectorySeparatorChar)
            dirlen = Len(daywrk)
            dirlen = dirlen - maxday
            daywrk = Microsoft.VisualBasic.Right(daywrk, dirlen)
            daywrk = Replace(daywrk, "-", "/", 1, -1)
            sntimearray = System.IO.Directory.GetDirectories(directori)
            For Each dirct As String In sntimearray
                filenames = System.IO.Directory.GetFiles(dirct)
                For Each filename In filenames
                    ' The match is by substring on the full path, so any file name ending in
                    ' "time.txt" triggers this, but the reader always opens the file named exactly
                    ' time.txt.
                    If filename.Contains("time.txt") Then
                        ' A date and a time are added together, so these two lists stay aligned
                        ' one to one.
                        msgstosenddatListBox.Items.Add(daywrk)
                        Dim fil As New StreamReader(dirct + "/time.txt")
                        Dim wrk As String
                        wrk = fil.ReadLine()
                        Dim ad As Integer = msgstosendtimeListBox.Items.Add(wrk)
                        ad.ToString()
                        fil.Close()
                    End If
                Next
                ' A folder is added for every send folder, even one without time.txt, so this list
                ' can be longer than the date and time lists.
                msgstosendfldrListBox.Items.Add(dirct.ToString)
            Next
        Next


        'counts to see if there are any mail for today's date 
        ofserroor = Date.Now.ToString
        ' Uses the same first-space truncation as Form1_Load. The match is plain string equality,
        ' so a folder name only counts when it equals the culture's date text exactly after dashes
        ' become slashes.
        nowdateday = Date.Today.ToString
        Dim l As Integer = InStr(nowdateday, " ")
        l = l - 1
        nowdateday = Microsoft.VisualBasic.Left(nowdateday, l)
        For Each mynowdat In msgstosenddatListBox.Items
            If mynowdat.ToString = nowdateday Then
                ' The count text is converted implicitly to Integer, so empty or non-numeric text
                ' throws here.
                Dim wrkmgcnt As Integer = msgcntTextBox.Text
                wrkmgcnt = wrkmgcnt + 1
                msgcntTextBox.Text = wrkmgcnt.ToString

            End If

        Next
    End Sub

    ''' <summary>
    ''' Appends each line of File.log plus a carriage return to whatever the history box already
    ''' holds, so a second call would duplicate the history.
    ''' </summary>
    Sub lodhistory()
        Dim workEntry As String = "/Program Files/Email Double Encrypter/File.log"
        If wnvrsn.Text = "64" Then workEntry = "/Program Files (x86)/Email Double Encrypter/File.log"
        Dim readenc As New StreamReader(workEntry.ToString)
        While Not readenc.EndOfStream
            hstryRichTextBox.Text = hstryRichTextBox.Text + readenc.ReadLine & vbCr
        End While
        readenc.Close()

    End Sub

    Sub lodcotacts()
        Dim workedit As String
        Dim contacts As Array
        Dim a As Integer
        Dim contact As String
        Dim readsecurity As StreamReader
        Dim tempoline As Integer
        Dim nameline As String
        Dim recipient As String
        If wnvrsn.Text = "32" Then
            contacts = System.IO.Directory.GetFiles("/Program Files/Email Double Encrypter/Contacts/")

            ' With no contact files the method exits before the autocomplete source is replaced,
            ' so RecipientTextBox keeps its earlier list.
            a = 0
            For Each contact In contacts
                a += 1
            Next
            If a = 0 Then
                Exit Sub
            End If

            For Each contact In contacts
                ' ListBox2 receives the full path of each contact file, in the same order as the
                ' files are read.
                ListBox2.Items.Add(contact.ToString)

                readsecurity = New StreamReader(contact)
                tempoline = 0
                While Not readsecurity.EndOfStream
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    readsecurity.ReadLine()
                    nameline = workedit
                    recipient = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    cntctsListBox.Items.Add(workedit.ToString)
                End While
                readsecurity.Close()
            Next
            Dim autoComplete As New AutoCompleteStringCollection
            Dim addcntct As Object
            For Each addcntct In cntctsListBox.Items
                autoComplete.Add(addcntct.ToString)
            Next
            RecipientTextBox.AutoCompleteCustomSource = autoComplete
        End If

        ' Same steps as the 32-bit block, reading the (x86) Contacts folder.
        If wnvrsn.Text.ToString = "64" Then
            contacts = System.IO.Directory.GetFiles("/Program Files (x86)/Email Double Encrypter/Contacts/")

            a = 0
            For Each contact In contacts
                a += 1
            Next
            If a = 0 Then
                Exit Sub
            End If

            For Each contact In contacts
                ListBox2.Items.Add(contact.ToString)

                readsecurity = New StreamReader(contact)
                tempoline = 0
                While Not readsecurity.EndOfStream
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    readsecurity.ReadLine()
                    nameline = workedit
                    recipient = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    workedit = readsecurity.ReadLine()
                    cntctsListBox.Items.Add(workedit.ToString)
                End While
                readsecurity.Close()
            Next
            Dim autoComplete As New AutoCompleteStringCollection
            Dim addcntct As Object
            For Each addcntct In cntctsListBox.Items
                autoComplete.Add(addcntct.ToString)
            Next
            RecipientTextBox.AutoCompleteCustomSource = autoComplete
        End If


    End Sub

End Class
