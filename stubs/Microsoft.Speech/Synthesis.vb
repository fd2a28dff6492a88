' Stand-in for Microsoft.Speech.Synthesis (Speech Platform SDK): only the members the programs
' call. Standard output stands for the sound card.
Namespace Microsoft.Speech.Synthesis

    Public Class SpeechSynthesizer
        Implements IDisposable

        Private Shared ReadOnly Voices As String() = {"Microsoft Helena Desktop", "Microsoft Zira Desktop"}

        Public Property Rate As Integer

        Public Sub SelectVoice(name As String)
            If Not Voices.Contains(name) Then
                Throw New ArgumentException("Cannot set voice. No matching voice is installed or the voice was disabled.", NameOf(name))
            End If
        End Sub

        Public Sub SetOutputToDefaultAudioDevice()
        End Sub

        Public Sub Speak(textToSpeak As String)
            Console.Out.WriteLine(textToSpeak)
            Console.Out.Flush()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
