Imports Microsoft.Win32

''' <summary>
''' Runs the download helper as it starts, in its own domain. Its hidden strings stand for
''' themselves, so the registry keys it looks up are the ids of those strings.
''' </summary>
Public Class FrmMainTests
    Implements IDisposable

    Private Const RuntimeKey As String = "203854111"
    Private Const RecKey As String = "203854278"
    Private Const SyntKey As String = "203854214"
    Private Const FirstLanguage As String = "203857260"
    Private Const SecondLanguage As String = "203853966"
    Private app As Probe

    Private Shared Sub Install(key As String, Optional language As String = Nothing)
        Dim k As RegistryKey = Registry.LocalMachine.CreateSubKey(key)
        If language IsNot Nothing Then k.CreateSubKey("Speech_" & language & "_1").Close()
        k.Close()
    End Sub

    Private Function Start() As Probe
        app = Probe.Start("download.exe")
        Assert.True(app.WaitForm("FrmMain"), app.Failure)
        Return app
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each key As String In {RuntimeKey, RecKey, SyntKey}
            Registry.LocalMachine.DeleteSubKeyTree(key, False)
        Next
        If app IsNot Nothing Then Probe.Finish(app)
    End Sub

    <Fact>
    Public Sub Start_WithNothingInstalled_ShowsAllMissingAndLocksTheRest()
        Start()
        For Each label As String In {"lblRuntime", "lblRec", "lblSynt"}
            Assert.Equal("Maroon", app.Value("FrmMain", label & ".ForeColor.Name"))
        Next
        Assert.Equal("False", app.Value("FrmMain", "ComboBox1.Enabled"))
        Assert.Equal("False", app.Value("FrmMain", "GroupBox3.Enabled"))
        Assert.Equal("False", app.Value("FrmMain", "btnContinue.Enabled"))
    End Sub

    <Fact>
    Public Sub Start_WithAllInstalled_ShowsThemGreenAndAllowsContinue()
        Install(RuntimeKey) : Install(RecKey, FirstLanguage) : Install(SyntKey, FirstLanguage)
        Start()
        For Each label As String In {"lblRuntime", "lblRec", "lblSynt"}
            Assert.Equal("DarkGreen", app.Value("FrmMain", label & ".ForeColor.Name"))
        Next
        Assert.Equal("True", app.Value("FrmMain", "ComboBox1.Enabled"))
        Assert.Equal("True", app.Value("FrmMain", "GroupBox3.Enabled"))
        Assert.Equal("True", app.Value("FrmMain", "btnContinue.Enabled"))
    End Sub

    <Fact>
    Public Sub Start_WithTheLookedUpWindowOpen_MovesToItsCorner()
        Using other As Process = Process.Start("xmessage", "-geometry +150+120 -title 203854359 other")
            Threading.Thread.Sleep(1000)
            Start()
            Assert.Equal("150", app.Value("FrmMain", "Left"))
            Assert.Equal("120", app.Value("FrmMain", "Top"))
            other.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub LanguageBox_SecondEntry_SwitchesLanguageAndRechecks()
        Install(RuntimeKey) : Install(RecKey, SecondLanguage) : Install(SyntKey, SecondLanguage)
        Start()
        Assert.Equal("Maroon", app.Value("FrmMain", "lblRec.ForeColor.Name"))
        Assert.Equal("False", app.Value("FrmMain", "btnContinue.Enabled"))

        app.SetValue("FrmMain", "ComboBox1", "SelectedIndex", 1)
        Assert.Equal(SecondLanguage, app.Value("FrmMain", "selectedKey"))
        Assert.Equal("203855473", app.Value("FrmMain", "selectedName"))
        Assert.Equal("203855363", app.Value("FrmMain", "lblSize2.Text"))
        Assert.Equal("203855400", app.Value("FrmMain", "lblSize3.Text"))
        Assert.Equal("DarkGreen", app.Value("FrmMain", "lblRec.ForeColor.Name"))
        Assert.Equal("DarkGreen", app.Value("FrmMain", "lblSynt.ForeColor.Name"))
        Assert.Equal("True", app.Value("FrmMain", "btnContinue.Enabled"))
        Assert.Equal("True", app.Value("FrmMain", "btnContinue.Focused"))

        ' Back on the first language the recogniser is missing, so its Download button takes focus.
        app.SetValue("FrmMain", "ComboBox1", "SelectedIndex", 0)
        Assert.Equal("Maroon", app.Value("FrmMain", "lblRec.ForeColor.Name"))
        Assert.Equal("False", app.Value("FrmMain", "btnContinue.Enabled"))
        Assert.Equal("True", app.Value("FrmMain", "btnDownload2.Focused"))
    End Sub

    <Theory>
    <InlineData("btnDownload", "btnCancel", "203853915")>
    <InlineData("btnDownload2", "btnCancel2", "203856459")>
    <InlineData("btnDownload3", "btnCancel3", "203856440")>
    Public Sub Download_WithTheHiddenUrl_ReportsTheErrorThenCancelledAndRestoresButtons(download As String, cancel As String, url As String)
        Install(RuntimeKey)
        Start()
        app.Click("FrmMain", download)
        Assert.True(app.WaitForm("MessageBoxForm"))
        ' The message box disables the window under Mono, so the buttons' own states are read.
        Assert.Equal("False", app.Value("FrmMain", download & ".is_enabled"))
        Assert.Equal("True", app.Value("FrmMain", cancel & ".is_enabled"))
        Assert.Equal(url, app.Value("FrmMain", "downloadUrl"))
        Assert.Equal("203854091", app.Value("MessageBoxForm", "Text"))
        app.Close("MessageBoxForm")

        Assert.True(app.WaitValue("MessageBoxForm", "Text", "203854530"))
        app.Close("MessageBoxForm")
        Assert.True(app.WaitValue("FrmMain", download & ".Enabled", "True"))
        Assert.Equal("False", app.Value("FrmMain", cancel & ".Enabled"))
    End Sub

    Private ReadOnly released As New Threading.ManualResetEvent(False)

    ''' <summary>
    ''' Points the recogniser's download at a server of this test, which sends the head and the start
    ''' of the body, then, once released, the rest and closes; with rest Nothing it resets instead.
    ''' </summary>
    Private Sub Serve(head As String, start As String, rest As String)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim server As New Threading.Thread(
            Sub()
                Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                    Dim stream As Net.Sockets.NetworkStream = client.GetStream()
                    Dim request As New IO.StreamReader(stream)
                    Do While request.ReadLine() <> String.Empty
                    Loop
                    Send(stream, "HTTP/1.1 200 OK" & vbCrLf & head & vbCrLf & start)
                    released.WaitOne()
                    If rest Is Nothing Then client.LingerState = New Net.Sockets.LingerOption(True, 0) Else Send(stream, rest)
                End Using
                listener.Stop()
            End Sub) With {.IsBackground = True}
        server.Start()
        ' The file is named by what follows the code's separator, a hidden string, in the URL.
        app.SetValue("FrmMain", String.Empty, "recUrlA", "http://127.0.0.1:" & CType(listener.LocalEndpoint, Net.IPEndPoint).Port & "/203853978setup")
    End Sub

    Private Shared Sub Send(stream As IO.Stream, text As String)
        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(text)
        stream.Write(bytes, 0, bytes.Length)
    End Sub

    <Fact>
    Public Sub Download_WithoutALength_SavesTheFileAndRunsIt()
        Install(RuntimeKey)
        Start()
        Serve(String.Empty, "setup", String.Empty)
        released.Set()
        app.Click("FrmMain", "btnDownload2")
        Dim file As String = app.Value("FrmMain", "downloadFile")
        ' The saved file is no program, so the code says that it could not run it.
        Assert.True(app.WaitValue("MessageBoxForm", "Text", "203854091"))
        Assert.Equal("setup", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub Download_ConnectionLost_ReportsTheErrorDropsThePartAndRestoresButtons()
        Install(RuntimeKey)
        Start()
        ' The connection drops inside the body: after its first chunk.
        Serve("Transfer-Encoding: chunked" & vbCrLf, "4" & vbCrLf & "part" & vbCrLf, Nothing)
        released.Set()
        app.Click("FrmMain", "btnDownload2")
        Dim file As String = app.Value("FrmMain", "downloadFile")
        Assert.True(app.WaitValue("MessageBoxForm", "Text", "203854091"))
        Assert.False(IO.File.Exists(file))
        app.Close("MessageBoxForm")
        Assert.True(app.WaitValue("MessageBoxForm", "Text", "203854530"))
        app.Close("MessageBoxForm")
        Assert.True(app.WaitValue("FrmMain", "btnDownload2.Enabled", "True"))
    End Sub

    <Fact>
    Public Sub Download_AnotherButtonWhileOneRuns_LeavesTheRunningDownloadAlone()
        Install(RuntimeKey)
        Start()
        Serve("Content-Length: 10" & vbCrLf, "part", "-setup")
        app.Click("FrmMain", "btnDownload2")
        Dim file As String = app.Value("FrmMain", "downloadFile")
        app.Click("FrmMain", "btnDownload3")
        Assert.Equal("True", app.Value("FrmMain", "isRecDownload"))
        Assert.Equal(file, app.Value("FrmMain", "downloadFile"))
        released.Set()
        Assert.True(app.WaitValue("MessageBoxForm", "Text", "203854091"))
        Assert.Equal("part-setup", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub Cancel_DuringADownload_AsksTheWorkerToStop()
        Install(RuntimeKey)
        Start()
        app.Click("FrmMain", "btnDownload")
        Assert.True(app.WaitForm("MessageBoxForm"))
        app.Click("FrmMain", "btnCancel")
        Assert.True(app.WaitValue("FrmMain", "BackgroundWorker1.CancellationPending", "True"))
        app.Close("MessageBoxForm")
        Assert.True(app.WaitValue("MessageBoxForm", "Text", "203854530"))
    End Sub

    <Fact>
    Public Sub Continue_WithAllInstalled_TriesToRecordItAndCloses()
        Install(RuntimeKey) : Install(RecKey, FirstLanguage) : Install(SyntKey, FirstLanguage)
        Start()
        app.Click("FrmMain", "btnContinue")
        ' The record's key name is a hidden string, so the code shows its own error message.
        Assert.True(app.WaitValue("MessageBoxForm", "Text", "203857073"))
        app.Close("MessageBoxForm")
        Assert.True(app.WaitEnded(), "the window did not close")
    End Sub

    <Fact>
    Public Sub Abort_WithComponentsMissing_ClosesWithoutRecording()
        Start()
        app.Click("FrmMain", "btnAbort")
        Assert.True(app.WaitEnded(), "the window did not close")
    End Sub
End Class
