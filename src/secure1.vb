Imports Microsoft.Win32

Public Class secure1

    'Stores the typed program key where checkforuser reads it, then runs the same lookup.
    Private Sub unlockButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unlockButton.Click
        If keyTextBox.Text = "" Then
            MsgBox("Enter your program key first!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim keyreg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Email Double Encrypter\\Username")
        keyreg.SetValue("yy873hcvt9wq3", keyTextBox.Text.ToString)
        keyreg.Close()

        Form1.localregval.Text = keyTextBox.Text.ToString & ".txt"
        Form1.remotelookup()
    End Sub

End Class
