Imports System.Security.Cryptography

Module LicenseState
    Private Key As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Private IV As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Private ReadOnly runCount As Integer = CInt(StringDecoder.fh(1865490105))
    Private ecp As DESCryptoServiceProvider
    Private encryptor As ICryptoTransform
    Public _startTime As Date
    Public _endTime As Date
    Public _fileSize As Long

    Public _stateText As String
    Public _retryCount As Integer
    Public _errorCount As Integer
    Public ReadOnly _executableLength As Long = My.Computer.FileSystem.GetFileInfo(Application.ExecutablePath).Length
    Public _isTrial As Boolean
    Public _isRegistered As Boolean
    Public _isChecked As Boolean
    Public _logEntries As New List(Of String)

    ''' <summary>
    ''' Culture code of the recognition language ("es-ES"); _stateText holds it without the dash.
    ''' </summary>
    Public Property SelectedLanguage As String
        Get
            Return Left(_stateText, 2) & "-" & Mid(_stateText, 3)
        End Get
        Set(value As String)
            _stateText = value.Replace("-", String.Empty)
        End Set
    End Property

    Public ReadOnly Property AvailableLanguages As IEnumerable(Of String)
        Get
            Return From r In Microsoft.Speech.Recognition.SpeechRecognitionEngine.InstalledRecognizers() Select r.Culture.Name
        End Get
    End Property

    Public Function T(ByVal id As Integer, ByVal start As Integer, ByVal length As Integer) As String
        Return Mid(StringDecoder.fh(id), start, length)
    End Function

    ''' <summary>
    ''' Shows the text; the caller closes.
    ''' </summary>
    Public Sub Popup(ByVal text As String)
        MessageForm.PictureBox1.Image = SystemIcons.Error.ToBitmap
        MessageForm.Label1.Text = text
        MessageForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the text, then ends the program.
    ''' </summary>
    Public Sub Prompt(ByVal text As String)
        Popup(text)
        End
    End Sub

    Public Sub BailOut(ByVal code As String)
        Prompt("Error " & code & ". See your system administrator for help")
    End Sub

    ''' <summary>
    ''' The date that the date server sends in its Date header; New Date on any failure.
    ''' </summary>
    Public Function GetCurrentDate() As Date
        Try
            Using response As Net.WebResponse = Net.WebRequest.Create("http://server.example/").GetResponse()
                Return Date.Parse(response.Headers("Date"), Globalization.CultureInfo.InvariantCulture)
            End Using
        Catch ex As Exception
            Return New Date
        End Try
    End Function

    ''' <summary>
    ''' False when this machine's clock is earlier than the start time.
    ''' </summary>
    Public Function UpdatesDatabase() As Boolean
        Return Now >= _startTime
    End Function

    ''' <summary>
    ''' Starts the trial: allowed while no more than 30 days passed since the install date.
    ''' </summary>
    Public Function InputMenus() As Boolean
        Dim ok As Boolean = (_startTime - SharedState._lastUpdate).Days <= 30
        _isTrial = ok
        _isChecked = ok
        Return ok
    End Function

End Module
