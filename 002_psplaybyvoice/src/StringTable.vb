Public NotInheritable Class StringTable
    Private Shared _entries As String() = {StringDecoder.fh(1865485464), StringDecoder.fh(1865485444), StringDecoder.fh(1865485489), StringDecoder.fh(1865485475)}
    Private Shared _current As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function Lookup(id As Integer) As String
        Return StringDecoder.fh(id)
    End Function
End Class
