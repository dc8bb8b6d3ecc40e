' Stand-in for SAPI's SpeechLib COM interop, which no package registry serves. It offers only what
' the program calls: SpVoice.GetVoices, Voice, Speak and Pause, and SpObjectToken.GetDescription.
' Each voice is tied to an espeak-ng voice; Speak hands the text to espeak-ng and waits. With no
' sound device here, the speech is written to the WAV file named by WavFile.
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO

Public Class SpObjectToken
    Private ReadOnly description As String
    Friend ReadOnly EspeakVoice As String

    Friend Sub New(ByVal description As String, ByVal espeakVoice As String)
        Me.description = description
        Me.EspeakVoice = espeakVoice
    End Sub

    Public Function GetDescription() As String
        Return description
    End Function
End Class

Public Class SpVoice
    ' Where Speak writes the sound: EmailDoubleEncrypter-speech.wav in the temporary folder.
    Public Shared ReadOnly WavFile As String = Path.Combine(Path.GetTempPath(), "EmailDoubleEncrypter-speech.wav")

    Private Shared ReadOnly voices As SpObjectToken() = {
        New SpObjectToken("Microsoft David Desktop - English (United States)", "en-us"),
        New SpObjectToken("Microsoft Zira Desktop - English (United States)", "en-us+f3")}

    Public Property Voice As SpObjectToken = voices(0)

    Public Function GetVoices() As IEnumerable(Of SpObjectToken)
        Return voices
    End Function

    Public Function Speak(ByVal text As String) As Integer
        Dim info As New ProcessStartInfo("espeak-ng", "-v " & Voice.EspeakVoice & " -w """ & WavFile & """ --stdin")
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        Using espeak As Process = Process.Start(info)
            espeak.StandardInput.Write(text)
            espeak.StandardInput.Close()
            espeak.WaitForExit()
        End Using
        Return 1
    End Function

    ' Speak returns only when the speech is written, so nothing is left playing to pause.
    Public Sub Pause()
    End Sub
End Class
