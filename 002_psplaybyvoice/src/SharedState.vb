Module SharedState
    Private ReadOnly _labels As String() = {String.Empty, StringDecoder.fh(1865487464), StringDecoder.fh(1865487773), StringDecoder.fh(1865487758), StringDecoder.fh(1865487797), StringDecoder.fh(1865487780), StringDecoder.fh(1865487825)}
    Public _names As New List(Of String)
    Public _statusText As String
    Public _lastUpdate As Date
    Public _numbers As New List(Of Integer)
    Public _unsignedValues As New List(Of UInteger)
    Public _items As New List(Of String)
    Public _isEnabled As Boolean
End Module
