''' <summary>The startup gate (SplashScreen) as the program runs it from FrmMain.</summary>
Public Class StartupGateTests
    Inherits ProgramTest

    <Fact>
    Public Sub FirstStart_WritesTheRecordAndOpensRegistration()
        StartToRegistration()
        ' What Deployed read back from the record it wrote.
        Assert.Equal(Today, Date.Parse(app.StaticValue(Shared_, "_lastUpdate"), Globalization.CultureInfo.InvariantCulture))
        Assert.Equal(ProgramSize.ToString(), app.StaticValue(License, "_fileSize"))
        Assert.Equal(ClientFolder & IO.Path.DirectorySeparatorChar, app.StaticValue(Shared_, "_statusText"))
        Assert.Equal("VoicePlayer", Setting("Username"))
        Assert.Equal(12, Setting("MyCode").Length)
        Assert.Equal(Setting("MyCode"), app.Value("frmRegister", "TxtCode.Text"))
        ' The date came from the date server: today, so the whole trial is left.
        Assert.Equal(Today, Date.Parse(app.StaticValue(License, "_startTime"), Globalization.CultureInfo.InvariantCulture).Date)
        Assert.Equal("30", app.Value("frmRegister", "LblDays.Text"))
    End Sub

    <Fact>
    Public Sub SecondStart_ReadsTheRecordBack()
        WriteRecord(daysAgo:=10)
        StartToRegistration()
        Assert.Equal("20", app.Value("frmRegister", "LblDays.Text"))
        Assert.Equal("True", app.Value("frmRegister", "BtnTry.Enabled"))
    End Sub

    <Fact>
    Public Sub Start_PastThirtyDays_SaysTheTrialExpired()
        WriteRecord(daysAgo:=40)
        StartToRegistration()
        Assert.Equal("Try Expired", app.Value("frmRegister", "LblDays.Text"))
        Assert.Equal("False", app.Value("frmRegister", "BtnTry.Enabled"))
    End Sub

    <Theory>
    <InlineData(True, Nothing, "Preferences file of ")>
    <InlineData(True, "[SETTINGS]" & vbLf & "Username=", "Archive of ")>
    <InlineData(False, "[SETTINGS]" & vbLf & "Username=VoicePlayer", "Application was unable to determine the date.")>
    Public Sub Start_Refused_ShowsTheReasonAndEnds(dateServerUp As Boolean, preferences As String, message As String)
        If Not dateServerUp Then StopDateServer()
        WritePreferences(preferences)
        Start()
        Assert.True(app.WaitForm("MessageForm"), app.Failure)
        Assert.StartsWith(message, app.Value("MessageForm", "Label1.Text"))
        app.Click("MessageForm", "BtnOK")
        Assert.True(app.WaitEnded(), "the program did not end")
        Assert.False(app.WaitForm("FrmMain", 1))
    End Sub

    <Fact>
    Public Sub Start_Offline_IsRefused()
        Assert.True(RefusedAlone(offline:=True))
    End Sub

    <Fact>
    Public Sub Start_WithAnotherProgramSize_IsRefused()
        WriteRecord(daysAgo:=0, size:=1)
        Assert.True(RefusedAlone())
    End Sub

    <Theory>
    <InlineData("BtnCancel", False)>
    <InlineData("BtnOK", True)>
    Public Sub Start_WithAnotherUser_AsksWhichAccount(answer As String, switched As Boolean)
        StartToRegistration()
        Probe.Finish(app)
        WritePreferences("[SETTINGS]" & vbLf & "Username=OtherPlayer")
        Start()
        Assert.True(app.WaitForm("SelectAccount"), app.Failure)
        Assert.Contains("OtherPlayer", app.Value("SelectAccount", "LblQuestion.Text"))
        Assert.Contains("VoicePlayer", app.Value("SelectAccount", "LblQuestion.Text"))
        app.Click("SelectAccount", answer)
        If switched Then
            Assert.True(app.WaitForm("frmRegister") OrElse app.WaitForm("MessageForm"), app.Failure)
            Assert.Equal("OtherPlayer", Setting("Username"))
            Assert.Equal(String.Empty, Setting("MyPassword"))
        Else
            Assert.True(app.WaitEnded(), "the program did not end")
            Assert.Equal("VoicePlayer", Setting("Username"))
        End If
    End Sub

    <Fact>
    Public Sub MainWindow_Buttons_OpenTheirWindows()
        StartToRegistration()
        app.Click("frmRegister", "BtnCancel")
        Assert.True(app.WaitForm("FrmMain"))
        For Each pair As String() In {({"BtnRegister", "frmRegister"}), ({"BtnLanguages", "FrmLanguages"}), ({"BtnTestCommands", "FrmTestCommands"})}
            app.Click("FrmMain", pair(0))
            Assert.True(app.WaitForm(pair(1)), pair(1))
            app.Close(pair(1))
            Assert.True(app.WaitValue("FrmMain", "CanFocus", "True"), pair(1))
        Next
    End Sub
End Class
