''' <summary>
''' Returns a password to Form1: OK copies TextBox1 into Form1's savdpasswordTextBox and Cancel
''' clears that box. Each handler sets DialogResult before closing, so a ShowDialog caller can tell
''' which button was pressed.
''' </summary>
Public Class Dialog1
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        DialogResult = DialogResult.OK
        Form1.savdpasswordTextBox.Text = TextBox1.Text.ToString
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Form1.savdpasswordTextBox.Text = ""
        Me.Close()

    End Sub

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
