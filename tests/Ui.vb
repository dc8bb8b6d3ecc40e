Imports System.Reflection
Imports System.Threading

' Drives the running program from the test thread: actions run on its UI thread, and the modal
' windows they open (message boxes, Mono's file, colour and font dialogs, Dialog1) are answered by
' clicking one of their buttons, as a user would.
Friend Module Ui
    Public Const Install As String = "/Program Files/Email Double Encrypter/"
    Public Main As Form1
    Public Const Refused As String = "You must register to access ths feature."

    Sub Type(ByVal text As String)
        Run(Sub() Main.RichTextBox1.Text = text)
    End Sub

    Function Message() As String
        Return Read(Function() Main.RichTextBox1.Text)
    End Function

    ' Runs a paid job: first as the unpaid program refuses it, then paid (the test's own check),
    ' answering its windows in turn.
    Function Paid(ByVal job As Action, ParamArray steps As String()()) As String()
        Assert.Equal({Refused}, Answers(job, "OK"))
        Try
            Run(Sub() Main.paidbox.Checked = True)
            Dim started As IAsyncResult = Begin(job)
            Dim texts As String() = steps.Select(Function(s) Answer(s(0), s.Skip(1).FirstOrDefault())).ToArray()
            Finish(started)
            Return texts
        Finally
            Run(Sub() Main.paidbox.Checked = False)
        End Try
    End Function


    Function Begin(ByVal action As Action) As IAsyncResult
        Return Main.BeginInvoke(action)
    End Function

    Sub Finish(ByVal started As IAsyncResult)
        If Not started.AsyncWaitHandle.WaitOne(30000) Then Throw Stuck("Still waiting on: ")
        Main.EndInvoke(started)
    End Sub

    Sub Run(ByVal action As Action)
        Finish(Begin(action))
    End Sub

    Function Read(Of T)(ByVal value As Func(Of T)) As T
        Return CType(Main.Invoke(value), T)
    End Function

    ' Waits for a modal window with the given button, types into it when typed is given (a file
    ' dialog's name box, or Dialog1's password box), clicks the button and returns what it said.
    Function Answer(ByVal button As String, Optional ByVal typed As String = Nothing) As String
        Dim deadline As DateTime = DateTime.Now.AddSeconds(20)
        Do
            Dim window As Form = Read(Function() TopDialog())
            Dim text As String = Read(Function() Click(window, button, typed))
            If text IsNot Nothing Then
                ' The click is queued; it has taken effect once the window is gone or covered.
                Dim settled As DateTime = DateTime.Now.AddSeconds(10)
                Do While Read(Function() TopDialog() Is window AndAlso window.Visible) AndAlso DateTime.Now < settled
                    Thread.Sleep(50)
                Loop
                Return text
            End If
            If DateTime.Now > deadline Then Throw Stuck("No window with a " & button & " button; open: ")
            Thread.Sleep(100)
        Loop
    End Function

    ' Runs an action that opens modal windows and answers them in turn; returns what each said.
    Function Answers(ByVal action As Action, ParamArray buttons() As String) As String()
        Dim started As IAsyncResult = Begin(action)
        Dim texts As String() = buttons.Select(Function(b) Answer(b)).ToArray()
        Finish(started)
        Return texts
    End Function

    ' What the modal window on top says, or Nothing when none is open.
    Function Showing() As String
        Return Read(Function() If(TopDialog() Is Nothing, Nothing, Said(TopDialog())))
    End Function

    Function OpenForm(Of T As Form)() As T
        Return Read(Function() Application.OpenForms.OfType(Of T)().LastOrDefault())
    End Function

    Function Click(ByVal window As Form, ByVal button As String, Optional ByVal typed As String = Nothing) As String
        If window Is Nothing Then Return Nothing
        Dim target As Button = Controls(Of Button)(window).FirstOrDefault(Function(b) b.Text.Replace("&", "") = button)
        If target Is Nothing Then Return Nothing
        If typed IsNot Nothing Then
            Dim nameBox As Control = Controls(Of ComboBox)(window).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If nameBox Is Nothing Then nameBox = Controls(Of TextBox)(window).First()
            nameBox.Text = typed
        End If
        Main.BeginInvoke(New Action(AddressOf target.PerformClick))
        Return Said(window)
    End Function

    ' Raises a control's Click as a mouse click on it does (labels and pictures have no PerformClick).
    Sub ClickOn(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ' Names the window that is in the way, then closes every modal window so that the next test
    ' finds the program idle.
    Private Function Stuck(ByVal what As String) As TimeoutException
        Dim failure As New TimeoutException(what & Read(Function() Said(TopDialog())))
        For tries As Integer = 1 To 50
            Dim window As Form = Read(Function() TopDialog())
            If window Is Nothing Then Exit For
            Main.Invoke(New Action(AddressOf window.Close))
            Thread.Sleep(100)
        Next
        Return failure
    End Function

    Private Function TopDialog() As Form
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
    End Function

    Private Function Said(ByVal window As Form) As String
        If window Is Nothing Then Return "(nothing)"
        Dim message As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(message Is Nothing, window.Text, CStr(message.GetValue(window)))
    End Function

    Function Controls(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) New Control() {c}.Concat(Controls(Of Control)(c))).OfType(Of T)()
    End Function
End Module
