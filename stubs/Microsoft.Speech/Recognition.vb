' Stand-in for Microsoft.Speech.Recognition (Speech Platform SDK): only the members the programs
' call. The "default audio device" is standard input, one utterance a line.
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports System.Threading

Namespace Microsoft.Speech.Recognition

    Public Enum RecognizeMode
        [Single]
        Multiple
    End Enum

    Public Class RecognizerInfo
        Public ReadOnly Property Culture As CultureInfo

        Friend Sub New(culture As CultureInfo)
            Me.Culture = culture
        End Sub
    End Class

    Public Class Choices
        Friend ReadOnly Phrases As String()

        Public Sub New(ParamArray phrases As String())
            Me.Phrases = phrases
        End Sub
    End Class

    Public Class GrammarBuilder
        Friend Phrases As New List(Of String) From {String.Empty}

        ' Appending makes a sequence: every phrase so far followed by each alternative.
        Public Sub Append(alternatives As Choices)
            Phrases = (From p In Phrases, a In alternatives.Phrases Select (p & " " & a).Trim()).ToList()
        End Sub
    End Class

    Public Class Grammar
        Friend ReadOnly Phrases As List(Of String)
        Public Property Name As String
        Public Property Enabled As Boolean = True

        Public Sub New(builder As GrammarBuilder)
            Phrases = builder.Phrases
        End Sub
    End Class

    Public Class RecognitionResult
        Public ReadOnly Property Text As String
        Public ReadOnly Property Confidence As Single
        Public ReadOnly Property Grammar As Grammar

        Friend Sub New(text As String, confidence As Single, grammar As Grammar)
            Me.Text = text
            Me.Confidence = confidence
            Me.Grammar = grammar
        End Sub
    End Class

    Public Class SpeechDetectedEventArgs
        Inherits EventArgs
    End Class

    Public Class SpeechRecognizedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Result As RecognitionResult

        Friend Sub New(result As RecognitionResult)
            Me.Result = result
        End Sub
    End Class

    Public Class SpeechRecognitionRejectedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Result As RecognitionResult

        Friend Sub New(result As RecognitionResult)
            Me.Result = result
        End Sub
    End Class

    Public Class RecognizeCompletedEventArgs
        Inherits EventArgs
    End Class

    Public Class SpeechRecognitionEngine
        Private Shared ReadOnly Listening As New List(Of SpeechRecognitionEngine)
        Private Shared reader As Thread
        Private ReadOnly grammars As New List(Of Grammar)
        Private context As SynchronizationContext
        Private recognizing As Boolean

        Public Event SpeechDetected As EventHandler(Of SpeechDetectedEventArgs)
        Public Event SpeechRecognized As EventHandler(Of SpeechRecognizedEventArgs)
        Public Event SpeechRecognitionRejected As EventHandler(Of SpeechRecognitionRejectedEventArgs)
        Public Event RecognizeCompleted As EventHandler(Of RecognizeCompletedEventArgs)

        Public Shared Function InstalledRecognizers() As ReadOnlyCollection(Of RecognizerInfo)
            Return New ReadOnlyCollection(Of RecognizerInfo)({New RecognizerInfo(New CultureInfo("es-ES")), New RecognizerInfo(New CultureInfo("en-US"))})
        End Function

        Public Sub New(culture As CultureInfo)
            If Not InstalledRecognizers().Any(Function(r) r.Culture.Name = culture.Name) Then
                Throw New ArgumentException("No recognizer of the required ID found.", NameOf(culture))
            End If
        End Sub

        Public Sub LoadGrammar(grammar As Grammar)
            grammars.Add(grammar)
        End Sub

        Public Sub UnloadAllGrammars()
            grammars.Clear()
        End Sub

        Public Sub SetInputToDefaultAudioDevice()
        End Sub

        ' Lines read from standard input are handed, on the caller's SynchronizationContext, to the
        ' engines that are listening. An engine recognizes until its cancel has completed.
        Public Sub RecognizeAsync(mode As RecognizeMode)
            If recognizing Then Throw New InvalidOperationException("Cannot perform this operation while the recognizer is doing recognition.")
            recognizing = True
            context = If(SynchronizationContext.Current, New SynchronizationContext())
            SyncLock Listening
                If Not Listening.Contains(Me) Then Listening.Add(Me)
                If reader Is Nothing Then
                    reader = New Thread(AddressOf ReadInput) With {.IsBackground = True}
                    reader.Start()
                End If
            End SyncLock
        End Sub

        ' The engine stops hearing at once; the cancel completes later, on the caller's context,
        ' with RecognizeCompleted.
        Public Sub RecognizeAsyncCancel()
            SyncLock Listening
                If Not Listening.Remove(Me) Then Return
            End SyncLock
            context.Post(Sub()
                             recognizing = False
                             RaiseEvent RecognizeCompleted(Me, New RecognizeCompletedEventArgs())
                         End Sub, Nothing)
        End Sub

        Private Shared Sub ReadInput()
            Dim line As String = Console.In.ReadLine()
            While line IsNot Nothing
                SyncLock Listening
                    For Each engine In Listening
                        Dim utterance As String = line.Trim()
                        engine.context.Post(Sub() engine.Hear(utterance), Nothing)
                    Next
                End SyncLock
                line = Console.In.ReadLine()
            End While
        End Sub

        Friend Sub Hear(utterance As String)
            RaiseEvent SpeechDetected(Me, New SpeechDetectedEventArgs())
            Dim words As String() = Split(utterance)
            Dim best As RecognitionResult = New RecognitionResult(String.Empty, 0, Nothing)
            Dim bestShared As Integer = 0
            For Each g In grammars.Where(Function(x) x.Enabled).ToList()
                For Each phrase In g.Phrases
                    If String.Equals(phrase, utterance, StringComparison.OrdinalIgnoreCase) Then
                        RaiseEvent SpeechRecognized(Me, New SpeechRecognizedEventArgs(New RecognitionResult(phrase, 1, g)))
                        Return
                    End If
                    Dim phraseWords As String() = Split(phrase)
                    Dim sharedWords As Integer = phraseWords.Count(Function(w) words.Contains(w, StringComparer.OrdinalIgnoreCase))
                    If sharedWords > bestShared Then
                        bestShared = sharedWords
                        best = New RecognitionResult(phrase, CSng(sharedWords / Math.Max(phraseWords.Length, words.Length)), g)
                    End If
                Next
            Next
            RaiseEvent SpeechRecognitionRejected(Me, New SpeechRecognitionRejectedEventArgs(best))
        End Sub

        Private Shared Function Split(text As String) As String()
            Return text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        End Function
    End Class
End Namespace
