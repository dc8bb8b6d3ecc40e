Imports System.Threading
Imports Microsoft.Win32

' Starts the program once for all tests, as its application framework starts it, after laying out
' what an earlier session of the user left: a contact, a zip password history, the mail settings
' and two messages scheduled for tomorrow. Answers the "Continue Unregistered?" prompt with No and
' waits for the address list that the timer downloads.
Public Class ProgramFixture
    Public ReadOnly Prompt As String
    Public Shared ReadOnly Tomorrow As String = Date.Today.AddDays(1).ToShortDateString

    Public Sub New()
        File.WriteAllLines(Install & "Contacts/LeeAnn.txt", {"Acme", "Ann", "-", "Lee", "1 Main St", "Springfield", "IL", "USA", "555-0100", "", "ann@example.com"})
        File.WriteAllText(Install & "File.log", " File = /old.zip  Password = old-secret" & vbLf)
        File.WriteAllText(Install & "crdntl.txt", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("secret")) & vbLf)
        Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Email User name").SetValue("User Name", "tester")
        Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Email Server").SetValue("Host", "localhost")
        Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Email Sender").SetValue("Sender Email", "me@localhost")
        Schedule(Tomorrow, "message1", "9:00:00 PM", "evening@example.com")
        Schedule(Tomorrow, "message2", "10:00:00 AM", "morning@example.com")

        Dim program As New Thread(Sub() Global.Email_Double_Encrypter.My.MyApplication.Main(New String() {}))
        program.SetApartmentState(ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Do Until Main IsNot Nothing AndAlso Main.IsHandleCreated
            Thread.Sleep(100)
            Main = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
        Loop
        Prompt = Answer("No")
        Do Until Read(Function() Main.ListBox1.Items.Count) > 0
            Thread.Sleep(200)
        Loop
    End Sub

    ' Writes a message folder as Send by date does, for a date such as "12/16/2026".
    Public Shared Function Schedule(ByVal day As String, ByVal name As String, ByVal time As String, ByVal recipient As String, Optional ByVal attachment As String = Nothing) As String
        Dim folder As String = Install & "Delivery/" & day.Replace("/", "-") & "/" & name
        Directory.CreateDirectory(folder)
        File.WriteAllText(folder & "/time.txt", time & vbLf)
        File.WriteAllText(folder & "/recipient.txt", recipient & vbLf)
        File.WriteAllText(folder & "/subject.txt", "Scheduled " & name & vbLf)
        File.WriteAllText(folder & "/body.txt", "Body of " & name & vbLf)
        If attachment IsNot Nothing Then File.WriteAllText(folder & "/attach1.txt", attachment & vbLf)
        Return folder
    End Function
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
