Imports System.Net.Sockets
Imports System.IO
Imports System.Net.Security
Imports System.Text

Public Class chkmail

    Private PopHost As String
    Private UserName As String
    Private Password As String
    Private PortNm As Integer

    Dim POP3 As New TcpClient

    Dim Read_Stream As StreamReader
    Dim NetworkS_tream As NetworkStream
    Dim m_sslStream As SslStream

    Dim server_Command As String
    Dim ret_Val As Integer
    Dim Response As String
    Dim Parts() As String
    Dim m_buffer() As Byte

    Dim StatResp As String
    Dim server_Stat(2) As String

    ''' <summary>
    ''' Sends QUIT before closing the client, so the server gets the command while the connection is
    ''' still open.
    ''' </summary>
    Public Sub CloseServer()
        StatResp = Login(m_sslStream, "QUIT ") & vbCr & vbLf
        Me.ListBox1.Items.Add(StatResp)
        Me.ListBox2.Items.Clear()
        Me.TextBox1.Text = String.Empty
        Me.POP3.Close()
        ret_Val = 0 'closed, set connect flag as false
    End Sub

    ''' <summary>
    ''' Appends CRLF, sends the command as ASCII and returns only the first reply line. Multi-line
    ''' replies are not read here.
    ''' </summary>
    Public Function Login(ByVal SslStrem As SslStream, ByVal Server_Command As String) As String
        Dim serverr As New StreamReader(SslStrem)
        Server_Command &= vbCrLf
        m_buffer = System.Text.Encoding.ASCII.GetBytes(Server_Command.ToCharArray)
        m_sslStream.Write(m_buffer, 0, m_buffer.Length)
        Login = serverr.ReadLine
    End Function

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloozeButton.Click
        CloseServer()
        CloozeButton.Enabled = False
        CmdDownload.Enabled = True
        ret_Val = 0 'closed - set connect flag as false
    End Sub

    ''' <summary>
    ''' Sends LIST 1 to LIST Num_Emails and adds one reply line per message. Row i of ListBox2 then
    ''' stands for message i + 1.
    ''' </summary>
    Public Sub getMesgs(ByVal Num_Emails As Integer)
        Dim Cnt As Integer
        Dim Resp As String
        Me.Cursor = Cursors.WaitCursor
        For Cnt = 1 To Num_Emails
            Resp = Login(m_sslStream, "LIST " & Cnt.ToString)
            Me.ListBox2.Items.Add(Resp)
        Next
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Server_Command must already end in CRLF, because nothing is appended here.
    ''' </summary>
    Public Sub GetEmails(ByVal Server_Command As String)
        Dim l_buffer() As Byte = Encoding.ASCII.GetBytes(Server_Command.ToCharArray)
        Dim TempHolder As String = ""
        Dim lReader As StreamReader
        Try
            m_sslStream.Write(l_buffer, 0, l_buffer.Length)
            lReader = New StreamReader(m_sslStream)
            Dim line As String = ""
            Do Until line Is Nothing OrElse line = "." OrElse TempHolder.StartsWith("-ERR") 'until the line "." that ends the message, or an error reply
                line = lReader.ReadLine()
                TempHolder &= line & vbCrLf
            Loop
            Me.TextBox1.Text = TempHolder 'show full message

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        'send RETR command of number the user selected
        Me.TextBox1.Text = "" 'free up memory
        Dim SelectedIndex As String
        Dim RetrCommand As String
        Try
            ' The list is zero-based while POP3 message numbers start at 1. Row 0 becomes "RETR
            ' 1".
            SelectedIndex = (ListBox2.SelectedIndex + 1).ToString
            RetrCommand = "RETR " & SelectedIndex & vbCrLf
            GetEmails(RetrCommand)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Dialing, SSL, login and STAT all run on the UI thread, so the form is unresponsive until the
    ''' server replies.
    ''' </summary>
    Private Sub CmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDownload.Click

        If POP3.Connected Then 'disconnect and connect again
            CloseServer()
            ' The new client is only connected over TCP, with no SSL or login, so ret_Val stays 0.
            POP3 = New TcpClient(PopHost, Integer.Parse(TxtPort.Text))
            ret_Val = 0 ' re-connected - set connect flag as false
        Else 'connect
            PopHost = Trim(TxtHost.Text).ToString()
            UserName = Trim(Me.TxtUsrNm.Text).ToString()
            Password = Trim(Me.TxtPass.Text).ToString()
            ' Assigning the text to an Integer throws if the port box is not numeric.
            PortNm = Trim(Me.TxtPort.Text).ToString()

            Me.Cursor = Cursors.WaitCursor
            POP3 = New TcpClient(PopHost, TxtPort.Text)
            NetworkS_tream = POP3.GetStream

            m_sslStream = New SslStream(NetworkS_tream)
            ' The host name given here is the name checked against the server certificate.
            m_sslStream.AuthenticateAsClient(PopHost)
            Read_Stream = New StreamReader(m_sslStream)
            ' The server greeting is read first, so the next reply line belongs to USER.
            StatResp = Read_Stream.ReadLine

            Me.ListBox1.Items.Clear()
            ' Send USER command to POP3 Server
            StatResp = Login(m_sslStream, "USER " & UserName) & vbCr & vbLf
            Me.ListBox1.Items.Add(StatResp)
            ' Send PASS command to POP3 Server
            StatResp = Login(m_sslStream, "PASS " & Password) & vbCr & vbLf
            Me.ListBox1.Items.Add(StatResp)
            ' Send STAT command to POP3 Server
            StatResp = Login(m_sslStream, "STAT ") & vbCr & vbLf

            Me.ListBox1.Items.Add(StatResp)
            ' A refused user name or password makes STAT fail too: the replies stay listed and the
            ' form stays disconnected.
            If Not StatResp.StartsWith("+OK") Then
                POP3.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' A reply like "+OK 3 1200" splits into "+OK", "3" and "1200", so item 1 is the
            ' message count. A reply with no space makes item 1 out of range.
            server_Stat = StatResp.Split(" ")

            Me.MsgCount.Text = server_Stat(1)
            ret_Val = 1 'connected, set connect flag as true
            Me.Cursor = Cursors.Default 'return cursor to normal
            Me.CloozeButton.Enabled = True
            Me.CmdDownload.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Not tied to CloozeButton: CmdClose_Click alone closes, so the connection stays closed.
    ''' </summary>
    Private Sub CloozeButton_Click(sender As System.Object, e As System.EventArgs)
        If POP3.Connected Then 'disconnect and connect again
            CloseServer()
            POP3 = New TcpClient(PopHost, Integer.Parse(TxtPort.Text))
            ret_Val = 0 ' re-connected - set connect flag as false
        Else 'connect
            PopHost = Trim(TxtHost.Text).ToString()
            UserName = Trim(Me.TxtUsrNm.Text).ToString()
            Password = Trim(Me.TxtPass.Text).ToString()
            PortNm = Trim(Me.TxtPort.Text).ToString()

            Me.Cursor = Cursors.WaitCursor
            POP3 = New TcpClient(PopHost, Integer.Parse(TxtPort.Text))
            NetworkS_tream = POP3.GetStream

            m_sslStream = New SslStream(NetworkS_tream)
            m_sslStream.AuthenticateAsClient(PopHost)
            Read_Stream = New StreamReader(m_sslStream)
            StatResp = Read_Stream.ReadLine

            Me.ListBox1.Items.Clear()
            ' Send USER command to POP3 Server
            StatResp = Login(m_sslStream, "USER " & UserName) & vbCr & vbLf
            Me.ListBox1.Items.Add(StatResp)
            ' Send PASS command to POP3 Server
            StatResp = Login(m_sslStream, "PASS " & Password) & vbCr & vbLf
            Me.ListBox1.Items.Add(StatResp)
            ' Send STAT command to POP3 Server
            StatResp = Login(m_sslStream, "STAT ") & vbCr & vbLf

            Me.ListBox1.Items.Add(StatResp)
            server_Stat = StatResp.Split(" ")

            Me.MsgCount.Text = server_Stat(1)
            ret_Val = 1 'connected, set connect flag as true
            Me.Cursor = Cursors.Default 'return cursor to normal
            Me.CloozeButton.Enabled = True
            Me.CmdDownload.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' ret_Val is 1 only after a full login.
        If ret_Val = 0 Then
            ListBox2.Items.Add("You are not connected, please connect")
            Exit Sub
        Else
            ListBox2.Items.Clear()
            ' Rows past the real message count hold the server's error reply to LIST.
            getMesgs(50)
        End If
    End Sub


    Private Sub ListBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub
End Class
