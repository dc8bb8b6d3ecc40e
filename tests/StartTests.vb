''' <summary>
''' Checks what the fixture's startup left behind: the registration prompt it declined, today's date
''' in the schedule box, the stored contact's address in the list, and the window still open.
''' </summary>
<Collection("Program")>
Public Class StartTests
    Private ReadOnly started As ProgramFixture

    Public Sub New(ByVal started As ProgramFixture)
        Me.started = started
    End Sub

    <Fact>
    Public Sub LoadFillsTheWindowAndNoKeepsTheProgramRunning()
        Assert.Contains("continue unregistered?", started.Prompt)
        Assert.Equal(Date.Today.ToShortDateString, Read(Function() Main.msgssndateTextBox.Text))
        Assert.Contains("ann@example.com", Read(Function() Main.cntctsListBox.Items.Cast(Of String)().ToList()))
        Assert.True(Read(Function() Main.Visible))
    End Sub
End Class
