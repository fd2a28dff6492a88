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
