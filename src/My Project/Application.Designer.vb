Namespace My

    'The application framework starts the program with Form1 (My.Forms' default instance) as its
    'main window, so Form1.xxx in the other forms reaches the window on screen.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Email_Double_Encrypter.Form1
        End Sub

    End Class

End Namespace
