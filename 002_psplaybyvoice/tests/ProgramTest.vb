Imports Microsoft.Win32

' Every test uses the one profile and the one X display, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the voice-command program's tests: each test starts from a profile without the install
''' record, settings or client folder, with the date server stand-in running and a game client
''' Preferences.ini for the user VoicePlayer, and removes all of it again at its end.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Const RecordKey As String = "Software\1865487464"
    Protected Const Settings As String = "psplaybyvoice.My.MySettings, psplaybyvoice"
    Protected Const License As String = "psplaybyvoice.LicenseState, psplaybyvoice"
    Protected Const Shared_ As String = "psplaybyvoice.SharedState, psplaybyvoice"
    Protected Shared ReadOnly BinFolder As String = IO.Path.GetDirectoryName(New Uri(GetType(ProgramTest).Assembly.CodeBase).LocalPath)
    Protected Shared ReadOnly ClientFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "1865487780")
    Private Shared ReadOnly SettingsFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "psplaybyvoice")
    Private dateServer As Process
    Protected app As Probe

    Protected Sub New()
        Clean()
        StartDateServer()
        WritePreferences("[SETTINGS]" & vbLf & "Username=VoicePlayer")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If app IsNot Nothing Then Probe.Finish(app)
        ' Mono writes a domain's changed registry keys out up to three seconds later.
        Threading.Thread.Sleep(3500)
        StopDateServer()
        Clean()
    End Sub

    Private Shared Sub Clean()
        InFreshDomain(AddressOf RemoveRecord)
        For Each folder As String In {ClientFolder, SettingsFolder}
            If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        Next
    End Sub

    ''' <summary>
    ''' Mono keeps each domain's registry keys cached and writes them out late, so the record is
    ''' written and removed in a domain of its own that is unloaded right after.
    ''' </summary>
    Private Shared Sub InFreshDomain(work As CrossAppDomainDelegate, Optional daysAgo As Integer = 0, Optional size As Long = 0)
        Dim domain As AppDomain = AppDomain.CreateDomain("registry", Nothing, New AppDomainSetup With {.ApplicationBase = BinFolder})
        domain.SetData("daysAgo", daysAgo)
        domain.SetData("size", size)
        domain.DoCallBack(work)
        AppDomain.Unload(domain)
    End Sub

    Private Shared Sub RemoveRecord()
        Registry.CurrentUser.DeleteSubKeyTree(RecordKey, False)
    End Sub

    Private Sub StartDateServer()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim script As String = IO.Path.GetFullPath(IO.Path.Combine(BinFolder, "..", "..", "..", "..", "..", "stubs", "dateserver", "dateserver.py"))
        dateServer = Process.Start(New ProcessStartInfo("python3", script & " " & port) With {.UseShellExecute = False})
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        For attempt As Integer = 1 To 50
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Exit For
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Protected Sub StopDateServer()
        If dateServer IsNot Nothing AndAlso Not dateServer.HasExited Then dateServer.Kill() : dateServer.WaitForExit()
    End Sub

    ''' <summary>Writes the game client's Preferences.ini; Nothing removes it.</summary>
    Protected Shared Sub WritePreferences(text As String)
        IO.Directory.CreateDirectory(ClientFolder)
        Dim file As String = IO.Path.Combine(ClientFolder, "Preferences.ini")
        If text Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, text)
    End Sub

    ''' <summary>Writes the install record as an earlier start would have.</summary>
    Protected Shared Sub WriteRecord(daysAgo As Integer, Optional size As Long = -1)
        InFreshDomain(AddressOf StoreRecord, daysAgo, If(size < 0, ProgramSize, size))
    End Sub

    Private Shared Sub StoreRecord()
        Dim daysAgo As Integer = CInt(AppDomain.CurrentDomain.GetData("daysAgo"))
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(RecordKey)
            key.SetValue("1865487773", Today.AddDays(-daysAgo).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
            key.SetValue("1865487758", CLng(AppDomain.CurrentDomain.GetData("size")).ToString(Globalization.CultureInfo.InvariantCulture))
            key.SetValue("1865487797", ClientFolder & IO.Path.DirectorySeparatorChar)
            key.Flush()
        End Using
    End Sub

    ''' <summary>The size the program records: Mono gives it the executable of this process.</summary>
    Protected Shared ReadOnly Property ProgramSize As Long
        Get
            Return New IO.FileInfo(Application.ExecutablePath).Length
        End Get
    End Property

    Protected Function Start() As Probe
        app = Probe.Start("psplaybyvoice.exe")
        Return app
    End Function

    ''' <summary>Starts the program and waits for the registration dialog that follows the gate.</summary>
    Protected Sub StartToRegistration()
        Start()
        Assert.True(app.WaitForm("frmRegister"), app.Failure)
    End Sub

    ''' <summary>Leaves the registration dialog with the button and opens the command test window.</summary>
    Protected Sub OpenTestWindow(registerButton As String)
        StartToRegistration()
        app.Click("frmRegister", registerButton)
        Assert.True(app.WaitForm("FrmMain"))
        app.Click("FrmMain", "BtnTestCommands")
        Assert.True(app.WaitForm("FrmTestCommands"))
    End Sub

    Protected Function Setting(name As String) As String
        Return app.StaticValue(Settings, "Default." & name)
    End Function

    ''' <summary>
    ''' Runs the program in a process of its own (it ends the process), optionally without a network,
    ''' presses Enter on its message, and tells whether it then ended.
    ''' </summary>
    Protected Shared Function RefusedAlone(Optional offline As Boolean = False) As Boolean
        Dim exe As String = """" & IO.Path.Combine(BinFolder, "psplaybyvoice.exe") & """"
        ' Without a network only the loopback interface is left; Mono's window system needs it up.
        Dim start As New ProcessStartInfo(If(offline, "unshare", "mono"), If(offline, "-n sh -c ""ip link set lo up && exec mono " & exe.Replace("""", "'") & """", exe)) With {.UseShellExecute = False}
        Using program As Process = Process.Start(start)
            Dim message As String = XdoTool("search --sync --onlyvisible --name ^Message$").Trim()
            If message = String.Empty Then program.Kill() : Return False
            XdoTool("key --window " & message & " Return")
            Dim ended As Boolean = program.WaitForExit(20000)
            If Not ended Then program.Kill()
            Return ended
        End Using
    End Function

    Protected Shared Function XdoTool(args As String) As String
        Dim start As New ProcessStartInfo("timeout", "30 xdotool " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using tool As Process = Process.Start(start)
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return If(output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(), String.Empty)
        End Using
    End Function
End Class
