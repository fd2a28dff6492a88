Module CryptoKeys
    Private Key As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Private IV As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Private cps As String = StringDecoder.fh(1865496939)
    Private ds As System.Security.Cryptography.DESCryptoServiceProvider
    Private dec As System.Security.Cryptography.ICryptoTransform
    Private sys As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
End Module
