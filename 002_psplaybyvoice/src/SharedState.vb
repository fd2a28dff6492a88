Module SharedState
    Private ReadOnly _labels As String() = {String.Empty, StringDecoder.fh(1865487464), StringDecoder.fh(1865487773), StringDecoder.fh(1865487758), StringDecoder.fh(1865487797), StringDecoder.fh(1865487780), StringDecoder.fh(1865487825)}
    Public _commandNames As New List(Of String)
    Public _statusText As String
    Public _lastUpdate As Date
    Public _commandIds As New List(Of Integer)
    Public _unsignedValues As New List(Of UInteger)
    Public _items As New List(Of String)
    Public _isEnabled As Boolean

    ''' <summary>
    ''' The install record under HKEY_CURRENT_USER\Software: written on the first start, read on every
    ''' start into the install date, the program size and the game client folder.
    ''' </summary>
    Public Function Deployed() As Boolean
        Dim root As String = "HKEY_CURRENT_USER\Software\" & _labels(1)
        Try
            If My.Computer.Registry.GetValue(root, _labels(2), Nothing) Is Nothing Then
                My.Computer.Registry.SetValue(root, _labels(2), Today.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
                My.Computer.Registry.SetValue(root, _labels(3), LicenseState._executableLength.ToString(Globalization.CultureInfo.InvariantCulture))
                My.Computer.Registry.SetValue(root, _labels(4), IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), _labels(5)) & IO.Path.DirectorySeparatorChar)
            End If
            _lastUpdate = Date.ParseExact(CStr(My.Computer.Registry.GetValue(root, _labels(2), Nothing)), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
            LicenseState._fileSize = CLng(My.Computer.Registry.GetValue(root, _labels(3), Nothing))
            _statusText = CStr(My.Computer.Registry.GetValue(root, _labels(4), Nothing))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The vocal commands of the command id, e.g. "02" or "2".
    ''' </summary>
    Public Function GetVocalCommands(ByVal id As String) As String()
        Dim found As New List(Of String)
        For IND As Integer = 0 To _commandIds.Count - 1
            If _commandIds(IND) = CInt(id) Then found.Add(_commandNames(IND))
        Next
        Return found.ToArray
    End Function
End Module
