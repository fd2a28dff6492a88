''' <summary>
''' Runs a startup gate when the form loads and reports the outcome through DialogResult: OK only
''' when every check passes, otherwise Cancel or a bare close. It migrates settings once, checks
''' deployment and that two LicenseState length fields match, then shows the splash. If no password
''' is stored, it fetches a date on a background worker while the UI thread polls a flag that the
''' worker's completion handler sets. It then reads a username from Preferences.ini in the folder
''' held by SharedState._statusText, reconciles it with the stored username and derives MyCode from
''' it. With a stored password it requires an online check before a one-second hold.
''' </summary>
Public Class SplashScreen

#Region " DECLARATIONS "
    ''' <summary>
    ''' Counts 100 ms polling ticks while the date lookup runs; past 200 ticks, about 20 seconds,
    ''' the load gives up.
    ''' </summary>
    Private CounterMessages As Integer
    ''' <summary>
    ''' Written only by the completion handler; the polling loop in Load spins until it turns True.
    ''' </summary>
    Private DoneWithLookUp As Boolean
    ''' <summary>
    ''' Only the Boolean result is used; the flags written to the first argument are ignored.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Boolean
    ''' <summary>
    ''' ANSI INI reader; returns the number of characters copied into the buffer, which the username
    ''' read relies on.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
#End Region

    Private Sub SplashScreen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Upgrade copies values saved by a previous application version; clearing and saving the
        ' flag keeps this to a single run.
        If My.Settings.NewVersion Then
            My.Settings.Upgrade()
            My.Settings.NewVersion = False
            My.Settings.Save()
        End If
        ' Cancels before anything is shown, so the caller sees Cancel straight away.
        If (Not (SharedState.Deployed())) Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
        ' On a mismatch it prompts and returns without setting DialogResult or closing the form.
        If (LicenseState._fileSize <> LicenseState._executableLength) Then
            LicenseState.Prompt("This is not the latest version. Application will not continue.")
            Exit Sub
        End If
        If (My.Settings.Username <> String.Empty) AndAlso (SharedState._statusText <> String.Empty) Then
            Label3.Text = ResourceImages.GetTextResource03()
        End If
        If (LicenseState._fileSize = LicenseState._executableLength) Then
            Me.PictureBox1.Image = ResourceImages.GetIconResource04().ToBitmap
            Me.Show()
            Me.Refresh()
        Else
            LicenseState.Prompt("Version is not the latest version. Application will not continue.")
            Exit Sub
        End If
        ' An empty password selects the online date-lookup path; with a password the form shrinks
        ' by 24 pixels and the lookup is skipped.
        If (My.Settings.MyPassword = String.Empty) Then
            ProgressBar1.Visible = True
            Dim Count As Integer = 0
            If Not InternetGetConnectedState(Count, 0) Then
                Me.Visible = False
                MessageForm.PictureBox1.Image = SystemIcons.Warning.ToBitmap
                MessageForm.Label1.Text = ResourceStrings.GetStringResource08()
                MessageForm.ShowDialog()
                DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            ' RunWorkerCompleted is posted back to this UI thread, so DoneWithLookUp can only
            ' become True while DoEvents pumps messages inside the loop.
            BackgroundWorker1.RunWorkerAsync()
            Do
                Threading.Thread.Sleep(100)
                CounterMessages += 1
                ' Pumps on ticks 10, 20, 30 and so on, so a finished lookup is noticed within
                ' about one second.
                If (CounterMessages > 9) And ((CounterMessages Mod 10) = 0) Then
                    Application.DoEvents()
                    Me.Refresh()
                End If
                ' The bar rises by one per tick, so it reaches at most 201 before the timeout path
                ' runs.
                ProgressBar1.Value += 1
                If CounterMessages > 200 Then
                    BackgroundWorker1.Dispose()
                    LicenseState.Popup("Application was unable to determine the date. The application requires internet for this.")
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End If
            Loop While Not (DoneWithLookUp)
            ' New Date is the default DateTime value, so equality means the worker never set a
            ' real start time.
            If DateTime.Compare(LicenseState._startTime, New Date) = 0 Then
                LicenseState.Popup("Application was unable to determine the date. The application requires internet for this.")
                DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
        Else
            Me.Height = (Me.Height - 24)
            Label3.Text = ResourceImages.GetTextResource04()
        End If
        Dim thisUsername As String = String.Empty
        Try
            ' The 900 cap keeps these +10 steps below the final animation's range.
            If (ProgressBar1.Value < 900) Then
                ProgressBar1.Value += 10
                ProgressBar1.Refresh()
            End If
            ProgressBar1.Refresh()
            If My.Computer.FileSystem.FileExists(SharedState._statusText & "Preferences.ini") Then
                If (ProgressBar1.Value < 900) Then
                    ProgressBar1.Value += 10
                    ProgressBar1.Refresh()
                End If
                ProgressBar1.Refresh()
                ' With a 60-character buffer, result is the copied length, so Substring trims the
                ' unused capacity; longer values come back cut short.
                Dim b As System.Text.StringBuilder = New System.Text.StringBuilder("", 60)
                Dim result As Integer = GetPrivateProfileString("SETTINGS", "Username", String.Empty, b, 60, SharedState._statusText & "Preferences.ini")
                thisUsername = b.ToString.Substring(0, result)
                If (thisUsername <> String.Empty) Then
                    ' Only a conflict between two non-empty usernames asks the user to choose;
                    ' Cancel aborts the load, and OK clears the stored password.
                    If (My.Settings.Username <> String.Empty) AndAlso (thisUsername <> My.Settings.Username) Then
                        'Read user preferences from other profile
                        SelectAccount.SetUsernames(thisUsername, My.Settings.Username)
                        If SelectAccount.ShowDialog <> Windows.Forms.DialogResult.OK Then
                            DialogResult = Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        End If
                        My.Settings.MyPassword = String.Empty
                        SelectAccount.Dispose()
                    End If
                    ' The INI value replaces the stored username even after the dialog; Trim
                    ' applies only here, not to the comparison above.
                    My.Settings.Username = thisUsername.Trim
                    My.Settings.Save()
                Else
                    MessageForm.PictureBox1.Image = SystemIcons.Exclamation.ToBitmap
                    MessageForm.Label1.Text = "Archive of " & SharedState._statusText & " is corrupt. " & ResourceStrings.GetStringResource20()
                    MessageForm.ShowDialog()
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End If
            Else
                MessageForm.PictureBox1.Image = SystemIcons.Information.ToBitmap
                MessageForm.Label1.Text = "Preferences file of " & SharedState._statusText & " was not found. " & ResourceStrings.GetStringResource11()
                MessageForm.ShowDialog()
                DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception raised while reading the INI file or showing the account dialog ends
            ' the load with Cancel.
            MessageForm.PictureBox1.Image = SystemIcons.Information.ToBitmap
            MessageForm.Label1.Text = "Error: " & ex.Message.ToString & ". Corrupted. Your thisUsername" & ResourceStrings.GetStringResource09() & ": " & SharedState._statusText
            MessageForm.ShowDialog()
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End Try
        If (ProgressBar1.Value < 900) Then
            ProgressBar1.Value += 10
            ProgressBar1.Refresh()
        End If
        ProgressBar1.Refresh()
        If (My.Settings.Username <> String.Empty) Then
            ' Takes the first 12 characters of the uppercased encrypted username, so it needs at
            ' least 12 characters, and maps =, /, *, + and - to A, 0, C, 6 and K. For example,
            ' "AB+/X=" becomes "AB60XA".
            My.Settings.MyCode = UCase(CryptoKeys.Encrypter(My.Settings.Username)).Substring(0, 12).Replace("="c, "A"c).Replace("/"c, "0"c).Replace("*"c, "C"c).Replace("+"c, "6"c).Replace("-"c, "K"c)
            My.Settings.Save()
        End If
        If (My.Settings.Username = String.Empty) Then
            MessageForm.PictureBox1.Image = SystemIcons.Exclamation.ToBitmap
            MessageForm.Label1.Text = "Your Username was not found in " & SharedState._statusText & ". " & ResourceStrings.GetStringResource16()
            MessageForm.ShowDialog()
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
        ' With a stored password, _startTime comes from SharedState._lastUpdate instead of the
        ' worker, and UpdatesDatabase must return True to continue.
        If (My.Settings.MyPassword <> String.Empty) Then
            If CryptoKeys.ConnectInternet("http://server.example/") Then
                LicenseState._startTime = SharedState._lastUpdate
                If Not LicenseState.UpdatesDatabase() Then
                    MessageForm.PictureBox1.Image = SystemIcons.Information.ToBitmap
                    MessageForm.Label1.Text = "Date and time are not right. " & ResourceStrings.GetStringResource06()
                    MessageForm.ShowDialog()
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End If
            Else
                ' A failed connection closes both this form and FrmMain without setting
                ' DialogResult.
                Me.Close()
                FrmMain.Close()
                Exit Sub
            End If
        Else
            If (ProgressBar1.Value < 996) Then
                ' Animates from the current value to 996 in steps of 12, waiting 3 ms per step.
                For ix As Integer = ProgressBar1.Value To 996 Step 12
                    ProgressBar1.Value = ix
                    Threading.Thread.Sleep(3)
                    ProgressBar1.Refresh()
                Next
            End If
        End If
        ' Keeps the splash visible for about one second while still pumping messages.
        Dim t As DateTime = Now
        Do
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop While ((Now - t).TotalMilliseconds <= 1000)
        DialogResult = Windows.Forms.DialogResult.OK
        ' Runs only on the success path, so _endTime mirrors _startTime only when the form returns
        ' OK.
        LicenseState._endTime = LicenseState._startTime
        Me.Close()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on a worker thread and does nothing but store the fetched date.
        LicenseState._startTime = LicenseState.GetCurrentDate()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs on the UI thread once DoEvents delivers it, which ends the polling loop in Load.
        DoneWithLookUp = True
    End Sub

End Class
