''' <summary>
''' Stand-in for the hidden string table: it decodes nothing. Each hidden string is stood for by
''' its own id, written as invariant text.
''' </summary>
Public Module StringDecoder

    Public Function fh(id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
