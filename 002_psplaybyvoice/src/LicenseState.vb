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

End Module
