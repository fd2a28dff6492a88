''' <summary>The registration, language, command test and speech windows, opened as a user does.</summary>
Public Class DialogTests
    Inherits ProgramTest

    <Theory>
    <InlineData("ABCDE FGHI  ", "1865494690")>
    <InlineData("ABCDEFGHIJKL", "1865494710")>
    Public Sub Registration_ShortOrWrongCode_ShowsTheErrorAndDisablesConfirm(code As String, message As String)
        StartToRegistration()
        app.SetValue("frmRegister", "TxtPassword", "Text", code)
        Assert.Equal("True", app.Value("frmRegister", "BtnConfirm.Enabled"))
        app.Click("frmRegister", "BtnConfirm")
        Assert.True(app.WaitForm("MessageForm"))
        Assert.NotEqual(String.Empty, app.Value("MessageForm", "PictureBox1.Image"))
        Assert.Equal(message, app.Value("MessageForm", "Label1.Text"))
        app.Click("MessageForm", "BtnOK")
        Assert.True(app.WaitValue("frmRegister", "BtnConfirm.Enabled", "False"))
        Assert.Equal(String.Empty, Setting("MyPassword"))
    End Sub

    <Theory>
    <InlineData("BtnTry", "Label", "LightGreen", "White")>
    <InlineData("BtnCancel", "Disabled", "Tomato", "LightSalmon")>
    Public Sub Registration_TryOrJustListening_SetsWhetherCommandsAreEnabled(button As String, label As String, color As String, firstRowColor As String)
        OpenTestWindow(button)
        Assert.Equal(label, app.Value("FrmTestCommands", "lblEnabled.Text"))
        Assert.Equal(color, app.Value("FrmTestCommands", "lblEnabled.BackColor.Name"))
        Assert.Equal(firstRowColor, NameOrWhite(app.Value("FrmTestCommands", "DGV.Rows.Item(0).Cells.Item(0).Style.BackColor.Name")))
        ' Row 9 is a command marked "-" in the command table: disabled either way.
        Assert.Equal("LightSalmon", app.Value("FrmTestCommands", "DGV.Rows.Item(9).Cells.Item(0).Style.BackColor.Name"))
    End Sub

    Private Shared Function NameOrWhite(colorName As String) As String
        Return If(colorName = "0", "White", colorName)
    End Function

    <Fact>
    Public Sub Registration_Purchase_ShowsMyCode()
        StartToRegistration()
        app.Click("frmRegister", "BtnBuy")
        Assert.True(app.WaitForm("frmBuy"))
        Assert.Equal(Setting("MyCode"), app.Value("frmBuy", "TxtCode.Text"))
    End Sub

    Private Sub OpenLanguages()
        StartToRegistration()
        app.Click("frmRegister", "BtnTry")
        Assert.True(app.WaitForm("FrmMain"))
        app.Click("FrmMain", "BtnLanguages")
        Assert.True(app.WaitForm("FrmLanguages"))
    End Sub

    <Fact>
    Public Sub Languages_Choice_IsSavedAndUsedByTheTestWindow()
        OpenLanguages()
        Assert.Equal("2", app.Value("FrmLanguages", "LanguageComboBox.Items.Count"))
        Assert.Equal("Español (España)", app.Value("FrmLanguages", "LanguageComboBox.Text"))
        app.SetValue("FrmLanguages", "LanguageComboBox", "Text", "English (United States)")
        app.Click("FrmLanguages", "ConfirmButton")
        Assert.True(app.WaitValue("FrmMain", "CanFocus", "True"))
        Assert.Equal("en-US", Setting("RecLang"))
        Assert.Equal("enUS", app.StaticValue(License, "_stateText"))

        app.Click("FrmMain", "BtnTestCommands")
        Assert.True(app.WaitForm("FrmTestCommands"))
        Assert.Equal("Microsoft Zira Desktop", app.Value("FrmTestCommands", "CurSpeechVoice"))
        ' The speaker picture says the selected command; the voice stand-in writes it out.
        app.SetValue("FrmTestCommands", "DGV", "CurrentCell", "@DGV.Rows.Item(3).Cells.Item(2)")
        app.Click("FrmTestCommands", "PictureBox0")
        Assert.True(Probe.Poll(Function() app.Spoken().Contains("apostar")))
    End Sub

    <Theory>
    <InlineData("es-ES")>
    <InlineData("en-US")>
    Public Sub Languages_TypedCode_ClosesAndKeepsTheSavedLanguage(typed As String)
        OpenLanguages()
        app.SetValue("FrmLanguages", "LanguageComboBox", "Text", typed)
        app.Click("FrmLanguages", "ConfirmButton")
        Assert.True(app.WaitValue("FrmMain", "CanFocus", "True"))
        Assert.Equal("es-ES", Setting("RecLang"))
        Assert.Equal("esES", app.StaticValue(License, "_stateText"))
    End Sub

    <Fact>
    Public Sub TestWindow_ListensForTheSelectedCommand()
        OpenTestWindow("BtnTry")
        Assert.Equal("Fold", app.Value("FrmTestCommands", "DGV.Rows.Item(0).Cells.Item(0).Value"))
        Assert.Equal("F1", app.Value("FrmTestCommands", "DGV.Rows.Item(0).Cells.Item(1).Value"))
        Assert.Equal("retirarse", app.Value("FrmTestCommands", "DGV.Rows.Item(0).Cells.Item(2).Value"))
        SelectCommand(3)
        Assert.Equal("apostar", app.Value("FrmTestCommands", "lblToRecon.Text"))

        Hear("apostar", "Reconocido: apostar con 1.00", correct:="1", attempts:="1")
        Hear("subir", "Reconocido: subir con 1.00", correct:="1", attempts:="2")
        Hear("todo xyz", "Rechazado (0.50:todo adentro)", correct:="1", attempts:="3")
        Hear("blah", "Datos inválidos", correct:="1", attempts:="4")

        ' Another test button while listening: the counters restart and the new command is heard.
        ' (Reading a value lets the engine's posted cancel complete before the next line.)
        SelectCommand(4)
        Assert.Equal("-", app.Value("FrmTestCommands", "lblB1Tot.Text"))
        Hear("subir", "Reconocido: subir con 1.00", correct:="1", attempts:="1")
    End Sub

    <Fact>
    Public Sub SpeechWindow_ShowsRecognisedCommandsAndKeepsItsPlace()
        OpenTestWindow("BtnTry")
        app.SetValue("FrmTestCommands", "chkShowTest", "Checked", True)
        Assert.True(app.WaitForm("FrmSpeechWin"))
        Assert.Equal("True", Setting("ShowSpeechWin"))
        SelectCommand(3)
        Hear("subir", "Reconocido: subir con 1.00", correct:="0", attempts:="1")
        Assert.True(app.WaitValue("FrmSpeechWin", "lblWord.Text", "subir"))

        ' Dragging the label moves the window.
        Dim x As Integer = CInt(app.Value("FrmSpeechWin", "Left")), y As Integer = CInt(app.Value("FrmSpeechWin", "Top"))
        XdoTool("mousemove " & (x + 60) & " " & (y + 12) & " mousedown 1 mousemove " & (x + 90) & " " & (y + 32) & " mouseup 1")
        Assert.True(app.WaitValue("FrmSpeechWin", "Left", (x + 30).ToString()))
        Assert.Equal((y + 20).ToString(), app.Value("FrmSpeechWin", "Top"))

        app.SetValue("FrmTestCommands", "chkShowTest", "Checked", False)
        Assert.False(app.WaitForm("FrmSpeechWin", 2))
        Assert.Equal("False", Setting("ShowSpeechWin"))
        Assert.Equal((x + 30) & ", " & (y + 20), Setting("ControlWinPos.X") & ", " & Setting("ControlWinPos.Y"))
        app.SetValue("FrmTestCommands", "chkShowTest", "Checked", True)
        Assert.True(app.WaitForm("FrmSpeechWin"))
        Assert.Equal((x + 30).ToString(), app.Value("FrmSpeechWin", "Left"))
    End Sub

    ''' <summary>Presses the row's test button, which opens the test area and starts listening.</summary>
    Private Sub SelectCommand(row As Integer)
        app.SetValue("FrmTestCommands", "DGV", "CurrentCell", "@DGV.Rows.Item(" & row & ").Cells.Item(3)")
        app.Call("FrmTestCommands", String.Empty, "DGV_CellClick", Nothing, Nothing)
        Assert.True(app.WaitValue("FrmTestCommands", "GB1.Visible", "True"))
    End Sub

    ''' <summary>Speaks a line to the program and checks the test area's answer and counters.</summary>
    Private Sub Hear(line As String, answer As String, correct As String, attempts As String)
        app.Say(line)
        Assert.True(app.WaitValue("FrmTestCommands", "lblB1Tot.Text", attempts), line)
        Assert.True(app.WaitValue("FrmTestCommands", "LblText.Text", answer), app.Value("FrmTestCommands", "LblText.Text"))
        Assert.Equal(correct, app.Value("FrmTestCommands", "lblB1Num.Text").Replace("-", "0"))
    End Sub
End Class
