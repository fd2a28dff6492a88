''' <summary>
''' Main window: runs the startup gate, loads the command table shipped beside the program and
''' opens the registration dialog, then offers the registration, language and command test windows.
''' </summary>
Public Class FrmMain
    Private ReadOnly commandTable As New DataTable

    Private Sub FrmMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If SplashScreen.ShowDialog() <> Windows.Forms.DialogResult.OK Then Me.Close() : Exit Sub
        LicenseState.SelectedLanguage = SettingsAccess.GetSettings().RecLang
        ' Tab-separated: 0 id, 2 "+" or "-" (use command), 5 action, 6 hot keys, 7 vocal command.
        For IND As Integer = 0 To 7
            commandTable.Columns.Add()
        Next
        For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(My.Application.Info.DirectoryPath, "Commands.txt"))
            Dim r As DataRow = commandTable.Rows.Add(line.Split(ControlChars.Tab))
            SharedState._commandIds.Add(CInt(r.Item(0)))
            SharedState._commandNames.Add(r.Item(7).ToString)
        Next
        BtnRegister_Click(Me, e)
    End Sub

    Private Sub BtnRegister_Click(sender As System.Object, e As System.EventArgs) Handles BtnRegister.Click
        ' Confirm closes the dialog with OK only after the code check passed.
        If frmRegister.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LicenseState._isRegistered = True
            LicenseState._isChecked = True
        End If
        frmRegister.Dispose()
    End Sub

    Private Sub BtnLanguages_Click(sender As System.Object, e As System.EventArgs) Handles BtnLanguages.Click
        FrmLanguages.ShowDialog() : FrmLanguages.Dispose()
    End Sub

    Private Sub BtnTestCommands_Click(sender As System.Object, e As System.EventArgs) Handles BtnTestCommands.Click
        FrmTestCommands.LoadCommandTable(commandTable)
        FrmTestCommands.Show()
    End Sub
End Class
