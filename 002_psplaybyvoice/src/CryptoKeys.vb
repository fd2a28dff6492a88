Module CryptoKeys
    Private Key As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Private IV As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Private cps As String = StringDecoder.fh(1865496939)
    Private ds As System.Security.Cryptography.DESCryptoServiceProvider
    Private dec As System.Security.Cryptography.ICryptoTransform
    Private sys As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)

    ''' <summary>
    ''' DES with the module's Key and IV over the text, as Base64. The keys are made on first use.
    ''' </summary>
    Public Function Encrypter(ByVal text As String) As String
        If ds Is Nothing Then
            ds = New System.Security.Cryptography.DESCryptoServiceProvider
            dec = ds.CreateEncryptor(Key, IV)
        End If
        Dim b As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
        Return Convert.ToBase64String(dec.TransformFinalBlock(b, 0, b.Length))
    End Function

    Public Sub ResetKeys()
        ds = Nothing
        dec = Nothing
    End Sub

    ''' <summary>
    ''' The registration code that belongs to a My Code, as frmRegister's Confirm checks it.
    ''' </summary>
    Public Function RegistrationCode(ByVal myCode As String) As String
        Return UCase(Encrypter(myCode)).Substring(0, 12).Replace("="c, "A"c).Replace("/"c, "K"c).Replace("*"c, "C"c).Replace("+"c, "6"c).Replace("-"c, "K"c).Replace("0"c, "O"c)
    End Function

    ''' <summary>
    ''' True when the saved password is the code that frmRegister's Confirm expects for the saved
    ''' My Code; then the commands are enabled.
    ''' </summary>
    Public Function IsRegistered(ByVal marker As String) As Boolean
        Dim ok As Boolean = (RegistrationCode(SettingsAccess.GetSettings().MyCode) = UCase(SettingsAccess.GetSettings().MyPassword))
        If ok Then LicenseState._isRegistered = True : LicenseState._isChecked = True
        Return ok
    End Function

    ''' <summary>
    ''' True when the address answers at all, an error status included.
    ''' </summary>
    Public Function ConnectInternet(ByVal url As String) As Boolean
        Try
            System.Net.WebRequest.Create(url).GetResponse().Close()
            Return True
        Catch ex As System.Net.WebException
            Return ex.Response IsNot Nothing
        End Try
    End Function

    Public Function Command(ByVal id As Integer) As String
        Return SharedState.GetVocalCommands(id)(0)
    End Function
End Module
